Public Class UnregisterConfirm
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If MurmurAdminConsole.PlayerList.SelectedItem <> "" And MurmurAdminConsole.CurrentlyConnected Then
            Dim SSHShell As SSHManager = New SSHManager
            ' DeletePlayer takes the numeric ID rather than the name, so the selected name is
            ' looked up first.
            Dim PlayerID As Integer = Convert.ToInt32(SSHShell.UsernameToInfo(MurmurAdminConsole.ConnectedServerUserName, MurmurAdminConsole.ConnectedServerPassword, MurmurAdminConsole.ConnectedServerAddress, MurmurAdminConsole.ConnectedServerPort, MurmurAdminConsole.PlayerList.SelectedItem, 0))
            SSHShell.DeletePlayer(MurmurAdminConsole.ConnectedServerUserName, MurmurAdminConsole.ConnectedServerPassword, MurmurAdminConsole.ConnectedServerAddress, MurmurAdminConsole.ConnectedServerPort, PlayerID)
            MurmurAdminConsole.RefreshPlayerList()
        ElseIf MurmurAdminConsole.CurrentlyConnected Then
            FieldFill.ShowDialog() 'connected, but no player selected
        Else
            ' Reached with no connection, whether or not a player is selected.
            ConnectToAServer.ShowDialog()
        End If
        ' Runs on every branch, so the delete is not retried after connecting.
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

End Class
