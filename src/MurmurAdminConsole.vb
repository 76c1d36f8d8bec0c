Public Class MurmurAdminConsole
    'Global variables, as existing throughout the form executions and onwards to other forms.
    Public LocalConnection As Boolean = False
    Public ConnectedServer As String = ""
    Public ConnectedServerUserName As String = ""
    Public ConnectedServerPassword As String = ""
    Public ConnectedServerAddress As String = ""
    Public ConnectedServerPort As Integer = 0
    Public ConnectedServerBus As String = "system"
    Public ConnectedServerNumber As Integer = 1
    Public CurrentlyConnected As Boolean = False

    Public Sub RefreshPlayerList()
        'Clear our player list, and refresh it using the SSHManager
        Dim manager As New SSHManager
        PlayerList.Items.Clear()
        ' The list is cleared and rebuilt from the server each time, not merged with the old
        ' entries.
        PlayerList.Items.AddRange(manager.GetPlayerList(ConnectedServerUserName, ConnectedServerPassword, ConnectedServerAddress, ConnectedServerPort))
    End Sub
    ''' <summary>
    ''' Stretch each text box to the right edge of its panel, leaving a 5 pixel margin. For example,
    ''' a 486 pixel panel and a box at X = 77 give a width of 486 - 77 - 5 = 404.
    ''' </summary>
    Private Sub MurmurAdminConsole_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        'Simply resizing elements as threading was not possible. Elegant, simple, works.
        ServerLabelBox.Width = ServerDetailsSplit.Panel2.Width - ServerLabelBox.Location.X - 5
        ServerUsernameBox.Width = ServerDetailsSplit.Panel2.Width - ServerUsernameBox.Location.X - 5
        ServerAddressBox.Width = ServerDetailsSplit.Panel2.Width - ServerAddressBox.Location.X - 5
        ServerBusBox.Width = ServerDetailsSplit.Panel2.Width - ServerBusBox.Location.X - 5
        EditPlayerEmailBox.Width = ViewEditPlayersSplit.Panel2.Width - EditPlayerEmailBox.Location.X - 5
        EditPlayerNameBox.Width = ViewEditPlayersSplit.Panel2.Width - EditPlayerNameBox.Location.X - 5
        EditPlayerPasswordBox.Width = ViewEditPlayersSplit.Panel2.Width - EditPlayerPasswordBox.Location.X - 5
    End Sub
    Private Sub Tabs_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tabs.SelectedIndexChanged, Me.Shown, Me.Resize
        'Mono does not paint the form again when it is first shown, resized or its tab changes, so repaint it to size the shown tab's boxes
        Me.Refresh()
    End Sub
    Private Sub AddServer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddServer.Click
        'Look out, this is really complicated... NO, I'm joking. It's just a call to the AddServer function in the ServerListManager
        Dim manager As New ServerListManager
        manager.AddServer(ServerLabelBox.Text, ServerAddressBox.Text, ServerUsernameBox.Text, ServerPortBox.Text, ServerList)
    End Sub
    Private Sub MurmurAdminConsole_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim manager As ServerListManager
        'Set our file directories, and then copy Plink to the data folder for use in SSH
        My.Computer.FileSystem.CurrentDirectory = My.Application.Info.DirectoryPath
        Dim file = My.Computer.FileSystem.CurrentDirectory
        Dim filedata = file + "/data/"
        ' Overwrite is True, so every start replaces any plink.exe already in the data folder.
        My.Computer.FileSystem.CopyFile(file + "/plink.exe", filedata + "plink.exe", True)
        'Check if the data directory and files exist. If not, make them. I assume one doesn't exist without the other.
        If My.Computer.FileSystem.DirectoryExists(filedata) = False Then My.Computer.FileSystem.CreateDirectory(filedata)
        ' Start with an empty serverlist.txt on first run so UpdateServerList below has a file to
        ' read.
        If My.Computer.FileSystem.FileExists(filedata + "serverlist.txt") = False Then My.Computer.FileSystem.WriteAllText(filedata + "serverlist.txt", "", False)
        'Create a new ServerListManager (also fundemental, yay)
        manager = New ServerListManager
        manager.UpdateServerList(ServerList)
    End Sub

    Private Sub ServerList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ServerList.SelectedIndexChanged
        'PopulateFields fills in our boxes, by reading from the serverlist file. It takes a function with the name (ServerList.SelectedItem) as the key
        Dim manager As New ServerListManager
        If Convert.ToString(ServerList.SelectedItem) <> "" Then
            manager.PopulateFields(Convert.ToString(ServerList.SelectedItem), ServerLabelBox, ServerAddressBox, ServerPortBox, ServerUsernameBox)
        End If
    End Sub

    Private Sub RemoveServer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveServer.Click
        'RemoveServer is a function that deletes serverlist data, it does this by creating a copy of serverlist.txt with all lines except the key. It then copies this to the original. The old copy is deleted.
        Dim manager As New ServerListManager
        ' Convert.ToString turns an empty selection into "" rather than throwing.
        manager.RemoveServer(Convert.ToString(ServerList.SelectedItem), ServerList)
    End Sub

    Private Sub UpdateServer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateServer.Click
        'Checks if any fields are empty, if not, updates the server by removing the server, and then adding the new server.
        Dim manager As New ServerListManager
        ' The label must be the selected server's own or not already in the list, so no two
        ' entries share a label. The old entry is removed before the new one is added.
        If ServerLabelBox.Text <> "" And ServerAddressBox.Text <> "" And ServerUsernameBox.Text <> "" And (ServerList.Items.Contains(ServerLabelBox.Text) = False Or ServerLabelBox.Text = Convert.ToString(ServerList.SelectedItem)) Then
            manager.RemoveServer(Convert.ToString(ServerList.SelectedItem), ServerList)
            manager.AddServer(ServerLabelBox.Text, ServerAddressBox.Text, ServerUsernameBox.Text, ServerPortBox.Text, ServerList)
        Else
            FieldFill.ShowDialog()
        End If
    End Sub

    Private Sub Disconnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Disconnect.Click
        'Disconnects us from the server, which is done simply by wiping our connection variables
        CurrentlyConnected = False
        ConnectedServer = ""
        ConnectedServerAddress = ""
        ConnectedServerUserName = ""
        ConnectedServerNumber = 1
        VserverNumber.Value = 1
        ServerBusBox.Text = "system"
        ' ConnectToServer_Click disables this button, and only Disconnect turns it back on.
        ConnectToServer.Enabled = True
        PlayerListLabel.Text = "Player List"
        PlayerList.Items.Clear()
        EditPlayerEmailBox.Text = ""
        EditPlayerNameBox.Text = ""
        EditPlayerPasswordBox.Text = ""
        LocalConnection = False
    End Sub

    Private Sub ConnectToServer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectToServer.Click
        'First check if any fields are empty. If they are, there's something wrong. So, show a minor error box that would be even better in the future when it's a full form.
        If ServerAddressBox.Text = "" Or ServerUsernameBox.Text = "" Or ServerLabelBox.Text = "" Or ServerPortBox.Text = "" Then
            FieldFill.ShowDialog()
            'Fill our vars so that other functions know if we're connected, and what to. Bring up our login form.
        Else
            ' Connection state lives only in these public fields, and other forms can read them,
            ' so they are filled before the login dialog opens.
            CurrentlyConnected = True
            ConnectedServer = ServerLabelBox.Text
            ConnectedServerAddress = ServerAddressBox.Text
            ConnectedServerUserName = ServerUsernameBox.Text
            ConnectedServerPort = ServerPortBox.Text
            ConnectedServerBus = ServerBusBox.Text
            ' VserverNumber has a minimum of 1 and no decimal places, so this is a whole number of
            ' at least 1.
            ConnectedServerNumber = VserverNumber.Value
            ' ShowDialog is modal, so the refresh below runs only after the login form closes.
            ' ConnectedServerPassword is not assigned in this handler.
            ServerLoginForm.ShowDialog()
            'Disable our connect button, and refresh the player list.
            ConnectToServer.Enabled = False
            PlayerListLabel.Text = ConnectedServer + " Player List"
            RefreshPlayerList()
            'Switch our tab to the player edit tab
            Tabs.SelectTab(ViewEditPlayers)
        End If
    End Sub

    Private Sub RemovePlayer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemovePlayer.Click
        'Spawn a confirm unregister form
        UnregisterConfirm.ShowDialog()
    End Sub

    Private Sub PlayerList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlayerList.SelectedIndexChanged
        'Easy using the SSH manager, we get the name and email of a player based off of username (selected listbox item)
        Dim manager As New SSHManager
        ' Field 1 is the player name and field 2 is the email. Each call passes the same
        ' connection details.
        Dim playerName As String = manager.UsernameToInfo(ConnectedServerUserName, ConnectedServerPassword, ConnectedServerAddress, ConnectedServerPort, PlayerList.SelectedItem, 1)
        Dim email As String = manager.UsernameToInfo(ConnectedServerUserName, ConnectedServerPassword, ConnectedServerAddress, ConnectedServerPort, PlayerList.SelectedItem, 2)
        EditPlayerNameBox.Text = playerName
        EditPlayerEmailBox.Text = email
        ' The password is never read back, so clear the box. An edit then requires a password to
        ' be typed again.
        EditPlayerPasswordBox.Text = ""
    End Sub

    Private Sub AddPlayerButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddPlayerButton.Click
        'Make sure we are connected to a server. Then, check if fields are filled.
        If CurrentlyConnected = True Then
            If (EditPlayerEmailBox.Text <> "") And (EditPlayerNameBox.Text <> "") And (EditPlayerPasswordBox.Text <> "") Then
                Dim manager As New SSHManager
                manager.CreatePlayer(ConnectedServerUserName, ConnectedServerPassword, ConnectedServerAddress, ConnectedServerPort, EditPlayerNameBox.Text, EditPlayerEmailBox.Text, EditPlayerPasswordBox.Text)
            Else
                FieldFill.ShowDialog()
            End If
            'If we are not connected, show a small form telling the user to connect.
        Else
            ConnectToAServer.ShowDialog()
        End If
        ' Runs on every branch, including after an error dialog.
        RefreshPlayerList()
    End Sub

    Private Sub EditPlayer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditPlayer.Click
        'Ensure we are connected, and that we have a player selected and that fields are not empty
        If CurrentlyConnected = True Then
            ' SelectedItem is an Object, and VB compares Nothing as equal to "", so having no
            ' player selected fails this check.
            If (PlayerList.SelectedItem <> "") And (EditPlayerEmailBox.Text <> "") And (EditPlayerNameBox.Text <> "") And (EditPlayerPasswordBox.Text <> "") Then
                Dim manager As New SSHManager
                ' Field 0 of UsernameToInfo is the player ID. Convert.ToInt32 throws if what comes
                ' back is not a number.
                manager.EditPlayer(ConnectedServerUserName, ConnectedServerPassword, ConnectedServerAddress, ConnectedServerPort, Convert.ToInt32(manager.UsernameToInfo(ConnectedServerUserName, ConnectedServerPassword, ConnectedServerAddress, ConnectedServerPort, PlayerList.SelectedItem, 0)), EditPlayerNameBox.Text, EditPlayerEmailBox.Text, EditPlayerPasswordBox.Text)
            Else
                FieldFill.ShowDialog()
            End If
            'If we are not connected, show a small form telling the user to connect.
        Else
            ConnectToAServer.ShowDialog()
        End If
        RefreshPlayerList()
    End Sub
End Class
