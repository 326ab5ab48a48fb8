''' <summary>
''' Drives the cumulative criteria panel through its boxes, buttons and context menu, then checks
''' the database, the grids and the messages the form shows. Each test opens its own Session, seeded
''' with SQL or left empty, and reads results back through s.Query, s.Scalar, s.Column and
''' s.Messages.
''' </summary>
Public Class CriteriaTests
    <Fact>
    Public Sub Criteria_are_added_edited_and_deleted()
        Using s As New Session()
            Session.Type(s.Form.TxtBCumCritMotoricScore, "1,5")
            s.Form.TxtBCumCritWeight.Text = "15"
            s.Form.TxtBCumCritIncontinence.Text = "1"
            s.Form.TxtBCumCritBehavior.Text = "2"
            s.Form.BtnNewCriteria.PerformClick()
            ' The comma typed as "1,5" comes back as "1.5", so the stored score uses a decimal
            ' point whatever separator was typed.
            Assert.Equal({"1.5", "15", "1", "2"}, s.Query("SELECT motoricScore, weight, incontinence, behavior FROM cumulative").Rows(0).ItemArray.Select(Function(v) v.ToString))
            ' The right click on row 0 picks the row the menu acts on; Edit copies it into the
            ' boxes, which the weight of 15 confirms.
            Session.Press(s.Form.DGCumulativeCriteria, 0, MouseButtons.Right)
            s.Form.CMSCumulativeCriteriaEdit.PerformClick()
            Assert.Equal("15", s.Form.TxtBCumCritWeight.Text)
            s.Form.TxtBCumCritMotoricScore.Text = "0,5"
            s.Form.TxtBCumCritWeight.Text = "10"
            s.Form.BtnEditCriteria.PerformClick()
            Assert.Equal({"0.5", "10"}, s.Column(s.Form.DGCumulativeCriteria, "motoricScore").Concat(s.Column(s.Form.DGCumulativeCriteria, "weight")))
            Session.Press(s.Form.DGCumulativeCriteria, 0, MouseButtons.Right)
            s.Form.CMSCumulativeCriteriaDelete.PerformClick()
            Assert.Equal("0", s.Scalar("SELECT count(*) FROM cumulative"))
        End Using
    End Sub

    <Fact>
    Public Sub Deleting_criteria_used_by_a_licence_is_refused()
        Using s As New Session(Session.Mice)
            Session.Press(s.Form.DGCumulativeCriteria, 0, MouseButtons.Right)
            s.Form.CMSCumulativeCriteriaDelete.PerformClick()
            Assert.Equal("1", s.Scalar("SELECT count(*) FROM cumulative"))
            ' The delete is refused because the seeded licence L-1 uses these criteria, and the
            ' message names that licence.
            Assert.Equal("These criteria have already been assigned to the following license: L-1" & Environment.NewLine & "Please assign different criteria first.", s.Messages.Last())
        End Using
    End Sub

    <Fact>
    Public Sub The_assign_button_gives_the_clicked_criteria_to_the_selected_licence()
        Using s As New Session("INSERT INTO license (id, licenseNumber) VALUES (1, 'L-1'), (2, 'L-2'); INSERT INTO cumulative VALUES (7, 1, 10, 1, 1), (8, 2, 20, 2, 2);")
            Session.Press(s.Form.DGLicense, 1)
            Session.Press(s.Form.DGCumulativeCriteria, 1)
            s.Form.BtnAssignCumCrit.PerformClick()
            ' Row 1 in each grid picks L-2 and the criteria with id 8, so only the second licence
            ' gets a cumulative_id and L-1 stays empty.
            Assert.Equal({"", "8"}, s.Column(s.Form.DGLicense, "cumulative_id"))
            Assert.Empty(s.Messages)
        End Using
    End Sub
End Class
