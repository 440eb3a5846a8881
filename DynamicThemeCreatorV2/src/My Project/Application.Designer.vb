Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Dynamic_Theme_Creator_V2.Form1
        End Sub

    End Class

End Namespace
