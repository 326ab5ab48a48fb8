''' <summary>Users, terminations, analgesia and anaesthesia: add, select, rename through Edit, delete.</summary>
Public Class ReferenceTests
    <Fact>
    Public Sub Users_are_added_renamed_and_deleted()
        ' With no rows, the database holds only the schema, so Anna, added first, is row 0 and Ben
        ' is row 1.
        Using s As New Session()
            For Each name In {"Anna", "Ben"}
                ' The same box is reused for each name; clicking New adds whatever text it holds
                ' at that moment.
                s.Form.TxtBUser.Text = name
                s.Form.BtnNewUser.PerformClick()
            Next
            ' A right press on row 0 also sets the user chosen for reports, as the next assert
            ' reads back.
            Session.Press(s.Form.DGUsers, 0, MouseButtons.Right)
            Assert.Equal("Anna", s.Form.TxtBReportChosenUser.Text)
            ' Edit acts on the row last pressed, so it must follow the right press on Anna.
            s.Form.CMSUserEdit.PerformClick()
            s.Form.TxtBUser.Text = "Anna B"
            ' Clicking another user before Update still renames the one being edited.
            Session.Press(s.Form.DGUsers, 1)
            ' Update writes to the row chosen at Edit time, so Anna becomes "Anna B" and Ben is
            ' untouched.
            s.Form.BtnEditUser.PerformClick()
            Assert.Equal({"Anna B", "Ben"}, s.Column(s.Form.DGUsers, "name"))
            Session.Press(s.Form.DGUsers, 0, MouseButtons.Right)
            s.Form.CMSUserDelete.PerformClick()
            ' The count is read from the table, not the grid, so this proves the delete reached
            ' the database.
            Assert.Equal("1", s.Scalar("SELECT count(*) FROM user"))
            Assert.Equal({"Ben"}, s.Column(s.Form.DGUsers, "name"))
        End Using
    End Sub

    <Fact>
    Public Sub Deleting_a_user_with_a_mouse_is_refused()
        ' The test rows make Ben id 2 and the owner of mouse 2, as the expected message text
        ' shows.
        Using s As New Session(Session.Mice)
            Session.Press(s.Form.DGUsers, 1, MouseButtons.Right)
            s.Form.CMSUserDelete.PerformClick()
            ' A refused delete leaves the row in place; Last is read because Messages keeps every
            ' answered box in order.
            Assert.Equal("Ben", s.Scalar("SELECT name FROM user WHERE id = 2"))
            Assert.Equal("This user has already assigned the following mouse (AutoID):2" & Environment.NewLine & "Please remove the mouse first.", s.Messages.Last())
        End Using
    End Sub

    <Fact>
    Public Sub Terminations_are_added_renamed_and_deleted()
        Using s As New Session()
            s.Form.TxtBTermination.Text = "Perfusion"
            s.Form.BtnNewTermination.PerformClick()
            Session.Press(s.Form.DGTermination, 0, MouseButtons.Right)
            s.Form.CMSTerminationEdit.PerformClick()
            ' Edit copies the selected name back into the entry box, ready to be overwritten.
            Assert.Equal("Perfusion", s.Form.TxtBTermination.Text)
            s.Form.TxtBTermination.Text = "Decapitation"
            s.Form.BtnEditTermination.PerformClick()
            Assert.Equal({"Decapitation"}, s.Column(s.Form.DGTermination, "termination"))
            Session.Press(s.Form.DGTermination, 0, MouseButtons.Right)
            s.Form.CMSTerminationDelete.PerformClick()
            ' Any confirmation box is answered with the Session's default "Yes", so the delete
            ' goes through.
            Assert.Equal("0", s.Scalar("SELECT count(*) FROM termination"))
        End Using
    End Sub

    <Fact>
    Public Sub Analgesia_is_added_chosen_renamed_and_deleted()
        Using s As New Session()
            s.Form.TxtBAnalgesia.Text = "Bup"
            s.Form.BtnNewAnalgesia.PerformClick()
            ' A plain left press is enough to select the row for the Edit menu item and to fill
            ' the display box.
            Session.Press(s.Form.DGAnalgesiasAll, 0)
            Assert.Equal("Bup", s.Form.TxtBShowAnalgesia.Text)
            s.Form.CMSAnalgesiaEdit.PerformClick()
            s.Form.TxtBAnalgesia.Text = "Meloxicam"
            s.Form.BtnEditAnalgesia.PerformClick()
            Assert.Equal({"Meloxicam"}, s.Column(s.Form.DGAnalgesiasAll, "analgesia"))
            Session.Press(s.Form.DGAnalgesiasAll, 0, MouseButtons.Right)
            s.Form.CMSAnalgesiaDelete.PerformClick()
            Assert.Equal("0", s.Scalar("SELECT count(*) FROM postsurgeryAnalgesia"))
        End Using
    End Sub

    <Fact>
    Public Sub Anaesthesia_is_added_chosen_renamed_and_deleted()
        Using s As New Session()
            s.Form.TxtBAnasthesia.Text = "Iso"
            s.Form.BtnNewAnasthesia.PerformClick()
            Session.Press(s.Form.DGAnasthesiasAll, 0)
            Assert.Equal("Iso", s.Form.TxtBShowAnasthesia.Text)
            s.Form.CMSAnasthesiaEdit.PerformClick()
            s.Form.TxtBAnasthesia.Text = "Ketamine"
            s.Form.BtnEditAnasthesia.PerformClick()
            ' The grid column and the table keep the spelling "anasthesia" used throughout the
            ' program.
            Assert.Equal({"Ketamine"}, s.Column(s.Form.DGAnasthesiasAll, "anasthesia"))
            Session.Press(s.Form.DGAnasthesiasAll, 0, MouseButtons.Right)
            s.Form.CMSAnasthesiaDelete.PerformClick()
            Assert.Equal("0", s.Scalar("SELECT count(*) FROM anasthesiaType"))
        End Using
    End Sub
End Class
