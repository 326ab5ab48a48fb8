''' <summary>The mouse list of a licence or subproject, signed or not, and signing mice.</summary>
Public Class MiceTests
    <Fact>
    Public Sub Mice_of_a_licence_are_listed_unsigned_or_signed()
        Using s As New Session(Session.Mice)
            Session.Press(s.Form.DGLicense, 0, MouseButtons.Right)
            s.Form.CMSLicenseLoadMice.PerformClick()
            ' Without a signature, mice 1 and 3 of L-1 are listed; no subproject is chosen, so the
            ' subproject box shows " - - - ".
            Assert.Equal({"1", "3"}, s.Column(s.Form.DGMice, "mouseAutoID"))
            Assert.Equal({"L-1", " - - - "}, {s.Form.TxtBChosenLicense.Text, s.Form.TxtBShowMSubproject.Text})
            s.Form.RadioButtonWithSignature.Checked = True
            ' Switching the signature radio buttons empties the grid, so the list must be loaded
            ' again.
            Assert.Null(s.Form.DGMice.DataSource)
            s.Form.CMSLicenseLoadMice.PerformClick()
            ' Only mouse 2 of L-1 already has a signature.
            Assert.Equal({"2"}, s.Column(s.Form.DGMice, "mouseAutoID"))
            s.Form.RadioButtonWithoutSignature.Checked = True
            Assert.Null(s.Form.DGMice.DataSource)
        End Using
    End Sub

    <Fact>
    Public Sub Mice_of_a_subproject_are_listed_unsigned_or_signed()
        Using s As New Session(Session.Mice)
            Session.Press(s.Form.DGLicense, 0)
            Session.Press(s.Form.DGSubproject, 0, MouseButtons.Right)
            s.Form.CMSSubprojectLoadMice.PerformClick()
            ' Loading from a subproject narrows the list to its own mice, here mouse 1 of SP-A.
            Assert.Equal({"1"}, s.Column(s.Form.DGMice, "mouseAutoID"))
            Assert.Equal({"L-1", "SP-A"}, {s.Form.TxtBChosenLicense.Text, s.Form.TxtBShowMSubproject.Text})
            s.Form.RadioButtonWithSignature.Checked = True
            s.Form.CMSSubprojectLoadMice.PerformClick()
            Assert.Equal({"2"}, s.Column(s.Form.DGMice, "mouseAutoID"))
            ' A mouse not yet terminated is listed too.
            s.Form.RadioButtonWithoutSignature.Checked = True
            Session.Press(s.Form.DGSubproject, 1, MouseButtons.Right)
            s.Form.CMSSubprojectLoadMice.PerformClick()
            Assert.Equal({"3"}, s.Column(s.Form.DGMice, "mouseAutoID"))
        End Using
    End Sub

    <Fact>
    Public Sub Signing_gives_the_selected_mice_the_signature_and_reloads_the_list()
        Using s As New Session(Session.Mice)
            Session.Press(s.Form.DGLicense, 0, MouseButtons.Right)
            s.Form.CMSLicenseLoadMice.PerformClick()
            s.Form.BtnNewSignature.PerformClick()
            ' With the signature box empty, clicking only shows a single prompt.
            Assert.Equal("Please enter a new signature.", s.Messages.Single())
            s.Form.DGMice.SelectAll()
            s.Form.TxtBSignature.Text = "Dr. O'Neil"
            s.Form.BtnNewSignature.PerformClick()
            ' Only the selected mice 1 and 3 get the new signature, with the apostrophe kept;
            ' mouse 2 keeps Dr. X, and mouse 4, which was not listed, stays without one.
            Assert.Equal({"1|Dr. O'Neil", "2|Dr. X", "3|Dr. O'Neil", "4|"}, s.Query("SELECT mouseAutoID || '|' || ifnull(signature, '') FROM mouse").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString))
            ' The reload lists unsigned mice again, and none are left for L-1.
            Assert.Empty(s.Column(s.Form.DGMice, "mouseAutoID"))
            ' The signature box is emptied after signing.
            Assert.Equal("", s.Form.TxtBSignature.Text)
        End Using
    End Sub
End Class
