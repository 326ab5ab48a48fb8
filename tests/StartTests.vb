''' <summary>
''' Runs the program's real entry point and checks its first window. Main stays in the message loop
''' until that window closes, so a timer started first checks every 100 ms for a visible form. When
''' it finds one, it stops, works out the centred point for that form's screen working area, and
''' closes the form, which lets Main return for the asserts.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub Start_opens_the_main_window_centred()
        Dim opened As Form = Nothing
        Dim centre As Point
        Dim look As New Timer With {.Interval = 100}
        AddHandler look.Tick, Sub()
                                  opened = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible)
                                  If opened Is Nothing Then Exit Sub
                                  look.Stop()
                                  Dim area = Screen.FromControl(opened).WorkingArea
                                  centre = New Point(area.X + (area.Width - opened.Width) \ 2, area.Y + (area.Height - opened.Height) \ 2)
                                  opened.Close()
                              End Sub
        look.Start()
        mouselistmoderatorv1.My.MyApplication.Main({})
        Assert.IsType(Of mouselistmoderator)(opened)
        Assert.Equal("MouseList Moderator", opened.Text)
        Assert.Equal(centre, opened.Location)
    End Sub
End Class
