Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.mouselistmoderatorv1.mouselistmoderator
        End Sub

    End Class

End Namespace
