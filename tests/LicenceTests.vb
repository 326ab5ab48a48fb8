''' <summary>
''' Covers the licence panel: creating a licence from thirteen boxes, refusing a blank box, showing
''' a selected licence's subprojects and mouse counts, editing, deleting after a Yes/No question,
''' and refusing non-numeric input. Boxes and the Row query share one column order, so a saved row
''' can be compared value by value with what was typed.
''' </summary>
Public Class LicenceTests
    ''' <summary>The licence boxes in the order New License checks them, with a valid value each.</summary>
    Private Shared Function Boxes(f As mouselistmoderator) As (Box As TextBox, Value As String, Message As String)()
        ' Scores mix "2,5" and "1.5", so both decimal separators are exercised; each box comes
        ' with the single message expected when it alone is blank.
        Return {(f.TxtBLicenseName, "L-9", "Enter a New license name."),
                (f.TxtBCritMotoricScore, "2,5", "Fill in the crit motoric score field!"),
                (f.TxtBCritWeight, "20", "Fill in the crit weight field!"),
                (f.TxtBCritIncontinence, "2", "Fill in the crit incontinence field!"),
                (f.TxtBCritBehavior, "3", "Fill in the crit behavior field!"),
                (f.TxtBCumMotoricScore, "1.5", "Fill in the cumulative motoric score criteria field!"),
                (f.TxtBCumMotoricScoreDays, "4", "Fill in the cumulative motoric score days field!"),
                (f.TxtBCumWeight, "15", "Fill in the cumulative weight criteria field!"),
                (f.TxtBCumWeightDays, "5", "Fill in the cumulative weight days field!"),
                (f.TxtBCumIncontinence, "1", "Fill in the cumulative Incontinence criteria field!"),
                (f.TxtBCumIncontinenceDays, "6", "Fill in the cumulative Incontinence days field!"),
                (f.TxtBCumBehavior, "2", "Fill in the cumulative behavior criteria field!"),
                (f.TxtBCumBehaviorDays, "7", "Fill in the cumulative behavior days field!")}
    End Function

    Private Const Row As String = "SELECT licenseNumber, critMotoricScore, critWeight, critIncontinence, critBehavior, cumMotoricScore, cumMotoricScoreDay, " &
        "cumWeight, cumWeightDay, cumIncontinence, cumIncontinenceDay, cumBehavior, cumBehaviorDay FROM license WHERE licenseNumber = 'L-9'"

    <Fact>
    Public Sub New_licence_writes_its_criteria_with_a_decimal_comma_or_point()
        Using s As New Session()
            For Each b In Boxes(s.Form)
                Session.Type(b.Box, b.Value)
            Next
            s.Form.BtnNewLicense.PerformClick()
            ' Both "2,5" and "1.5" are stored with a point, and every other value comes back as
            ' typed.
            Assert.Equal({"L-9", "2.5", "20", "2", "3", "1.5", "4", "15", "5", "1", "6", "2", "7"}, s.Query(Row).Rows(0).ItemArray.Select(Function(v) v.ToString))
            Assert.Equal({"L-9"}, s.Column(s.Form.DGLicense, "licenseNumber"))
            ' Saving empties the boxes, seen here on one of them.
            Assert.Equal("", s.Form.TxtBCritMotoricScore.Text)
        End Using
    End Sub

    <Fact>
    Public Sub An_empty_licence_field_is_named_and_nothing_is_written()
        Using s As New Session()
            Dim all = Boxes(s.Form)
            For Each empty In all
                For Each b In all
                    ' Exactly one box is blank on each pass, and all the others hold valid values.
                    Session.Type(b.Box, If(b.Box Is empty.Box, "", b.Value))
                Next
                ' Clearing first limits the check to the messages of this one click.
                s.Messages.Clear()
                s.Form.BtnNewLicense.PerformClick()
                Assert.Equal({empty.Message}, s.Messages)
            Next
            ' None of the thirteen refused clicks wrote a licence.
            Assert.Equal("0", s.Scalar("SELECT count(*) FROM license"))
        End Using
    End Sub

    <Fact>
    Public Sub Selecting_a_licence_shows_its_subprojects_summed_max_mice_and_used_mice()
        Using s As New Session(Session.Mice)
            Session.Press(s.Form.DGLicense, 0)
            Assert.Equal({"SP-A", "SP-B"}, s.Column(s.Form.DGSubproject, "subproject"))
            ' Max mice is summed over the licence's two subprojects, and three of its mice count
            ' as used; the licence number is also copied into the report box, whose text goes into
            ' the report header and file name.
            Assert.Equal("15", s.Form.TxtBMaxMiceNumbLic.Text)
            Assert.Equal("3", s.Form.TxtBUsedMice.Text)
            Assert.Equal("L-1", s.Form.TxtBReportChosenLicense.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Editing_a_licence_rewrites_its_row()
        Using s As New Session(Session.Mice)
            Session.Press(s.Form.DGLicense, 1, MouseButtons.Right)
            s.Form.CMSLicenseEdit.PerformClick()
            Assert.Equal("L-2", s.Form.TxtBLicenseName.Text)
            ' Choosing Edit fills the boxes from the clicked licence and disables New License
            ' until Update runs.
            Assert.False(s.Form.BtnNewLicense.Enabled)
            For Each b In Boxes(s.Form)
                Session.Type(b.Box, b.Value)
            Next
            ' Looking at another licence before Update still saves the one being edited.
            Session.Press(s.Form.DGLicense, 0)
            s.Form.BtnEditLicense.PerformClick()
            ' The edited licence with id 2 is rewritten in place rather than added, so the grid
            ' still lists two licences.
            Assert.Equal({"L-9", "2.5", "20", "2", "3", "1.5", "4", "15", "5", "1", "6", "2", "7"}, s.Query(Row & " AND id = 2").Rows(0).ItemArray.Select(Function(v) v.ToString))
            Assert.Equal({"L-1", "L-9"}, s.Column(s.Form.DGLicense, "licenseNumber"))
            Assert.True(s.Form.BtnNewLicense.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Deleting_a_licence_asks_and_only_Yes_deletes()
        Using s As New Session(Session.Mice)
            ' Answer sets the reply given to the delete question; with No, the licence count stays
            ' at two.
            s.Answer = "No"
            Session.Press(s.Form.DGLicense, 1, MouseButtons.Right)
            s.Form.CMSLicenseDelete.PerformClick()
            Assert.Equal("2", s.Scalar("SELECT count(*) FROM license"))
            s.Answer = "Yes"
            Session.Press(s.Form.DGLicense, 1, MouseButtons.Right)
            s.Form.CMSLicenseDelete.PerformClick()
            ' The question is shown for both clicks, but only the Yes removes L-2.
            Assert.Equal({"Are you sure you want to delete the license: L-2 ?", "Are you sure you want to delete the license: L-2 ?"}, s.Messages)
            Assert.Equal({"L-1"}, s.Column(s.Form.DGLicense, "licenseNumber"))
        End Using
    End Sub

    <Fact>
    Public Sub A_non_number_in_a_criteria_max_mice_or_GMO_box_is_refused_and_cleared()
        Using s As New Session()
            Dim f = s.Form
            For Each box In {f.TxtBCritMotoricScore, f.TxtBCritWeight, f.TxtBCritIncontinence, f.TxtBCritBehavior, f.TxtBCumMotoricScore,
                             f.TxtBCumMotoricScoreDays, f.TxtBCumWeight, f.TxtBCumWeightDays, f.TxtBCumIncontinence, f.TxtBCumIncontinenceDays,
                             f.TxtBCumBehavior, f.TxtBCumBehaviorDays, f.TxtBCumCritMotoricScore, f.TxtBMaxMiceNumber, f.TxtBGenMod}
                s.Messages.Clear()
                Session.Type(box, "abc")
                ' Non-numeric text is removed from the box, and a single message beginning
                ' "Invalid Input! Numbers" is shown.
                Assert.Equal("", box.Text)
                Assert.Single(s.Messages)
                Assert.StartsWith("Invalid Input! Numbers", s.Messages(0))
                Session.Type(box, "3")
                ' A digit is kept and adds no message, so Single still holds the one from "abc".
                Assert.Equal("3", box.Text)
                Assert.Single(s.Messages)
            Next
        End Using
    End Sub
End Class
