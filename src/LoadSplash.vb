Public Class LoadSplash
    ' SSHManager.Sendcommand only calls Refresh while plink runs, and no messages are handled in
    ' between, so the text box is painted here along with the form.
    Public Overrides Sub Refresh()
        MyBase.Refresh()
        LoadingBox.Refresh()
    End Sub

End Class
