Namespace My
    ' My.Application opens clickForm as the main window.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.clickArt.clickForm
        End Sub
    End Class
End Namespace
