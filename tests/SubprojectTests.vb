''' <summary>Subprojects of a licence, procedure types and genotypes, and their assignment to a subproject.</summary>
Public Class SubprojectTests
    <Fact>
    Public Sub Subprojects_are_added_under_the_selected_licence_edited_and_deleted()
        Using s As New Session(Session.Mice)
            ' Row 1 is the second licence; a new subproject is filed under whichever licence was
            ' pressed last, as the license_id check shows.
            Session.Press(s.Form.DGLicense, 1)
            s.Form.TxtBSubproject.Text = "SP-D"
            ' Type raises LostFocus after setting the text, so the box's leave handler sees the
            ' value; the name box needs only its Text.
            Session.Type(s.Form.TxtBMaxMiceNumber, "12")
            s.Form.BtnNewSubproject.PerformClick()
            ' The grid lists only the chosen licence's subprojects: its existing SP-C, then the
            ' new SP-D.
            Assert.Equal({"SP-C", "SP-D"}, s.Column(s.Form.DGSubproject, "subproject"))
            Assert.Equal("2", s.Scalar("SELECT license_id FROM subproject WHERE subproject = 'SP-D' AND MaxMiceNumber = 12"))
            Session.Press(s.Form.DGSubproject, 1, MouseButtons.Right)
            s.Form.CMSSubprojectEdit.PerformClick()
            ' Edit copies the row's maximum back into its box, here the 12 entered above.
            Assert.Equal("12", s.Form.TxtBMaxMiceNumber.Text)
            s.Form.TxtBSubproject.Text = "SP-E"
            ' Here Text is set without LostFocus, and Update still stores 8, as the next asserts
            ' show.
            s.Form.TxtBMaxMiceNumber.Text = "8"
            s.Form.BtnEditSubproject.PerformClick()
            Assert.Equal({"SP-C", "SP-E"}, s.Column(s.Form.DGSubproject, "subproject"))
            Assert.Equal({"7", "8"}, s.Column(s.Form.DGSubproject, "MaxMiceNumber"))
            Session.Press(s.Form.DGSubproject, 1, MouseButtons.Right)
            s.Form.CMSSubprojectDelete.PerformClick()
            Assert.Equal({"SP-C"}, s.Column(s.Form.DGSubproject, "subproject"))
            ' The count spans every licence, so the two subprojects of the first licence remain
            ' beside SP-C.
            Assert.Equal("3", s.Scalar("SELECT count(*) FROM subproject"))
        End Using
    End Sub

    <Fact>
    Public Sub Clicking_a_subproject_shows_its_procedures_genotypes_and_used_mice()
        Using s As New Session(Session.Mice)
            Session.Press(s.Form.DGLicense, 0)
            ' The licence must be pressed first, since the subproject grid shows only that
            ' licence's rows.
            Session.Press(s.Form.DGSubproject, 0)
            Assert.Equal({"Surgery"}, s.Column(s.Form.DGProcedure, "procedure"))
            Assert.Equal({"WT"}, s.Column(s.Form.DGGenotype, "genotype"))
            Assert.Equal("SP-A", s.Form.TxtBShowPSubproject.Text)
            Assert.Equal("SP-A", s.Form.TxtBShowGSubproject.Text)
            ' Two mice belong to SP-A, mouse 1 and mouse 2, in the test rows.
            Assert.Equal("2", s.Form.TxtBUsedMiceSubproject.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Procedure_types_are_added_with_the_chosen_anaesthesia_and_analgesia_edited_and_deleted()
        ' Inline rows replace Session.Mice: two anaesthesias and two analgesias, and no procedure
        ' types yet.
        Using s As New Session("INSERT INTO anasthesiaType VALUES (1, 'Iso'), (2, 'Ketamine'); INSERT INTO postsurgeryAnalgesia VALUES (1, 'Bup'), (2, 'Meloxicam');")
            s.Form.TxtBProcedure.Text = "MRI"
            s.Form.BtnNewProcedure.PerformClick()
            ' Single checks that exactly one box appeared when New was clicked with nothing
            ' chosen.
            Assert.Equal("Select an analgesia first.", s.Messages.Single())
            ' Row 1 is Ketamine (id 2); the next press picks Bup (id 1).
            Session.Press(s.Form.DGAnasthesiasAll, 1)
            Session.Press(s.Form.DGAnalgesiasAll, 0)
            s.Form.BtnNewProcedure.PerformClick()
            Session.Press(s.Form.DGProceduresAll, 0)
            Assert.Equal({"Bup", "Ketamine"}, {s.Column(s.Form.DGShowAnasthesiaAnalgesia, "analgesia")(0), s.Column(s.Form.DGShowAnasthesiaAnalgesia, "anasthesia")(0)})
            Session.Press(s.Form.DGProceduresAll, 0, MouseButtons.Right)
            s.Form.CMSAllProceduresEdit.PerformClick()
            s.Form.TxtBProcedure.Text = "CT"
            ' The choices are swapped to Iso (id 1) and Meloxicam (id 2), which the query reads
            ' back as "1" and "2".
            Session.Press(s.Form.DGAnasthesiasAll, 0)
            Session.Press(s.Form.DGAnalgesiasAll, 1)
            s.Form.BtnEditProcedure.PerformClick()
            Assert.Equal({"CT", "1", "2"}, s.Query("SELECT procedure, anasthesiaType_id, postsurgeryAnalgesia_id FROM procedureType").Rows(0).ItemArray.Select(Function(v) v.ToString))
            Session.Press(s.Form.DGProceduresAll, 0, MouseButtons.Right)
            s.Form.CMSAllProceduresDelete.PerformClick()
            Assert.Empty(s.Column(s.Form.DGProceduresAll, "procedure"))
        End Using
    End Sub

    <Fact>
    Public Sub Procedure_types_are_assigned_to_and_removed_from_the_selected_subproject()
        ' MRI and CT are added beside the procedure from the test rows, giving three rows in the
        ' full list.
        Using s As New Session(Session.Mice & "INSERT INTO procedureType VALUES (2, 'MRI', 1, 1), (3, 'CT', 1, 1);")
            s.Form.BtnAssignProcedure.PerformClick()
            ' Assigning without a chosen subproject is refused before anything is written.
            Assert.Equal("Choose a subproject first.", s.Messages.Single())
            Session.Press(s.Form.DGLicense, 0)
            Session.Press(s.Form.DGSubproject, 1)
            ' Selection is set directly because Press targets one row, while assigning takes every
            ' selected row.
            s.Form.DGProceduresAll.ClearSelection()
            s.Form.DGProceduresAll.Rows(1).Selected = True
            s.Form.DGProceduresAll.Rows(2).Selected = True
            s.Form.BtnAssignProcedure.PerformClick()
            ' Sorting makes the check independent of the grid's row order.
            Assert.Equal({"MRI", "CT"}, s.Column(s.Form.DGProcedure, "procedure").OrderByDescending(Function(p) p))
            s.Form.DGProcedure.ClearSelection()
            ' The row is found by its text rather than by index, since the grid's order is not
            ' fixed here.
            s.Form.DGProcedure.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("procedure").Value.ToString = "CT").Selected = True
            s.Form.CMSProcedureRemove.PerformClick()
            Assert.Equal({"MRI"}, s.Column(s.Form.DGProcedure, "procedure"))
            Assert.Equal("1", s.Scalar("SELECT count(*) FROM proceduresInSubprojects WHERE subproject_id = 1"))
        End Using
    End Sub

    <Fact>
    Public Sub Genotypes_are_added_edited_assigned_removed_and_deleted()
        Using s As New Session(Session.Mice)
            s.Form.TxtBGenotype.Text = "KI"
            s.Form.BtnNewGenotype.PerformClick()
            ' A genotype without the GMO value is refused; the box stays empty until it is typed
            ' below.
            Assert.Equal("Please specify the GMO attribute.", s.Messages.Single())
            ' Type raises LostFocus so the box's handler sees "4".
            Session.Type(s.Form.TxtBGenMod, "4")
            s.Form.BtnNewGenotype.PerformClick()
            ' KI is appended after WT and KO from the test rows, so it sits at row 2.
            Assert.Equal({"WT", "KO", "KI"}, s.Column(s.Form.DGGenotypesAll, "genotype"))
            Session.Press(s.Form.DGGenotypesAll, 2, MouseButtons.Right)
            s.Form.CMSAllGenotypesEdit.PerformClick()
            Assert.Equal("4", s.Form.TxtBGenMod.Text)
            s.Form.TxtBGenotype.Text = "KI-2"
            s.Form.BtnEditGenotype.PerformClick()
            ' The new name is stored and genMod keeps the 4 entered at creation.
            Assert.Equal({"KI-2", "4"}, s.Query("SELECT genotype, genMod FROM genotype WHERE id = 3").Rows(0).ItemArray.Select(Function(v) v.ToString))
            Session.Press(s.Form.DGLicense, 0)
            Session.Press(s.Form.DGSubproject, 1)
            s.Form.DGGenotypesAll.ClearSelection()
            s.Form.DGGenotypesAll.Rows(2).Selected = True
            s.Form.BtnAssignGenotype.PerformClick()
            ' The pressed subproject had no genotypes before, so only KI-2 is listed.
            Assert.Equal({"KI-2"}, s.Column(s.Form.DGGenotype, "genotype"))
            s.Form.DGGenotype.Rows(0).Selected = True
            s.Form.CMSGenotypeRemove.PerformClick()
            Assert.Empty(s.Column(s.Form.DGGenotype, "genotype"))
            ' KI-2 is no longer assigned, so its delete goes through, unlike the refusal tested
            ' below.
            Session.Press(s.Form.DGGenotypesAll, 2, MouseButtons.Right)
            s.Form.CMSAllGenotypesDelete.PerformClick()
            Assert.Equal({"WT", "KO"}, s.Column(s.Form.DGGenotypesAll, "genotype"))
        End Using
    End Sub

    <Fact>
    Public Sub Deleting_a_genotype_used_by_a_subproject_is_refused()
        Using s As New Session(Session.Mice)
            ' Row 0 is WT, which SP-A uses, so the delete is refused and both genotypes remain.
            Session.Press(s.Form.DGGenotypesAll, 0, MouseButtons.Right)
            s.Form.CMSAllGenotypesDelete.PerformClick()
            Assert.Equal("2", s.Scalar("SELECT count(*) FROM genotype"))
            Assert.Equal("This genotype is already used in following subproject:" & Environment.NewLine & "SP-A, subproject id: 1" & Environment.NewLine &
                         "Please remove the genotype from this subproject first.", s.Messages.Last())
        End Using
    End Sub
End Class
