Imports System.Text.RegularExpressions

''' <summary>
''' Exercises the player tab against the local murmurd. Each effect is checked both in the console
''' and by querying the server over D-Bus through dbus-send. Every name a test uses goes through
''' Own, which records it and clears any leftover, and Dispose unregisters the recorded names after
''' the console closes. Ids are read from dbus-send's printed reply, with -1 meaning no int32 was
''' found.
''' </summary>
Public Class PlayerTests
    Inherits ConsoleTest

    ' Names this test registered, directly or through the program; unregistered after it.
    Private ReadOnly Created As New List(Of String)

    ''' <summary>Calls a method of the local murmurd straight over the system bus.</summary>
    Private Shared Function Bus(method As String, ParamArray args As String()) As String
        ' The arguments are joined unquoted into one command line. So each one must be a single
        ' typed dbus-send token with no spaces, such as int32:5 or string:name. Output is
        ' redirected so the reply can be read.
        Dim request = New ProcessStartInfo("dbus-send", "--system --print-reply --dest=net.sourceforge.mumble.murmur /1 net.sourceforge.mumble.Murmur." & method & " " & String.Join(" ", args)) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using dbusSend = Process.Start(request)
            Return dbusSend.StandardOutput.ReadToEnd()
        End Using
    End Function

    ''' <summary>Takes name for this test; a leftover of an aborted run is unregistered first.</summary>
    Private Sub Own(name As String)
        Created.Add(name)
        ' Unregistering first gives a rerun after an aborted run a server without this name.
        Unregister(name)
    End Sub

    Private Shared Sub Unregister(name As String)
        Dim id = IdOf(name)
        ' Only positive ids are unregistered. A missing name gives -1, and id 0 is left alone.
        If id > 0 Then Bus("unregisterPlayer", "int32:" & id)
    End Sub

    Private Function Register(name As String) As Integer
        Own(name)
        ' The reply to registerPlayer carries the new player's id as an int32.
        Return IdIn(Bus("registerPlayer", "string:" & name))
    End Function

    Private Shared Function IdOf(name As String) As Integer
        ' The first int32 in the filtered reply is taken as this name's id.
        Return IdIn(Bus("getRegisteredPlayers", "string:" & name))
    End Function

    Private Shared Function IdIn(reply As String) As Integer
        ' For example, a reply containing "int32 42" gives 42, and a reply with no int32 gives -1.
        Dim found = Regex.Match(reply, "int32 (\d+)")
        Return If(found.Success, CInt(found.Groups(1).Value), -1)
    End Function

    Private Function PlayerNames() As List(Of String)
        Return Console.PlayerList.Items.Cast(Of String).ToList()
    End Function

    Public Overrides Sub Dispose()
        MyBase.Dispose()
        ' The base closes the console first; unregistering then goes straight over D-Bus without
        ' it.
        Created.ForEach(AddressOf Unregister)
    End Sub

    <Fact>
    Public Sub Connect_RefusesAnEmptyPassword_ThenListsEachRegisteredNameOnce()
        Register("testalice")
        Start()
        ' The empty password is queued ahead of the real one. After OK the box reads blank, so the
        ' watcher leaves the dialog open and types the next password on a later tick. Passwords is
        ' empty only if both were used.
        Passwords.Enqueue("")
        Connect()
        Assert.Empty(Passwords)
        Assert.Contains("SuperUser", PlayerNames())
        Assert.Contains("testalice", PlayerNames())
        Assert.Equal(PlayerNames().Distinct().Count(), PlayerNames().Count)
        Assert.Equal("local Player List", Console.PlayerListLabel.Text)
        Assert.False(Console.ConnectToServer.Enabled)
        Assert.Same(Console.ViewEditPlayers, Console.Tabs.SelectedTab)
        ' The login dialog is recorded once, because it stayed open between its two answers.
        Assert.Equal({"ServerLoginForm"}, Dialogs)
    End Sub

    <Fact>
    Public Sub Connect_WithMoreThanOneBatchOfPlayers_ListsEveryNameOnce()
        ' 150 names, so the player list has to come in more than one batch; each name must still
        ' appear exactly once.
        Dim names = Enumerable.Range(1, 150).Select(Function(n) "testbatch" & n).ToList()
        names.ForEach(Sub(name) Register(name))
        Start()
        Connect()
        For Each name In names
            Assert.Single(PlayerNames().Where(Function(listed) listed = name))
        Next
        Assert.Equal(PlayerNames().Distinct().Count(), PlayerNames().Count)
    End Sub

    <Fact>
    Public Sub Disconnect_ClearsTheConnectionAndThePlayerTab()
        Start()
        Connect()
        ' Typed text and a different tab are set first, so the asserts show that Disconnect clears
        ' the player tab even while it is not shown.
        Console.EditPlayerNameBox.Text = "typed"
        Console.Tabs.SelectTab(Console.ServerDetails)
        Console.Disconnect.PerformClick()
        Assert.False(Console.CurrentlyConnected)
        Assert.Equal("", Console.ConnectedServer)
        Assert.Empty(Console.PlayerList.Items)
        Assert.Equal({"Player List", ""}, {Console.PlayerListLabel.Text, Console.EditPlayerNameBox.Text})
        Assert.True(Console.ConnectToServer.Enabled)
    End Sub

    <Fact>
    Public Sub SelectPlayer_FillsNameAndEmailAsTheServerGivesThemAndClearsPassword()
        Dim id = Register("testbob")
        Bus("setRegistration", "int32:" & id, "string:testbob", "string:bob@example.org", "string:pw")
        Start()
        Connect()
        Console.EditPlayerPasswordBox.Text = "typed"
        Console.PlayerList.SelectedItem = "testbob"
        ' Match 0 is the name and match 1 the email, so the email box is compared with what the
        ' server returns.
        Dim given = Regex.Matches(Bus("getRegisteredPlayers", "string:testbob"), "string ""(.*)""")
        Assert.Equal("testbob", Console.EditPlayerNameBox.Text)
        Assert.Equal(given(1).Groups(1).Value, Console.EditPlayerEmailBox.Text)
        ' Selecting a player must clear a password that was typed before.
        Assert.Equal("", Console.EditPlayerPasswordBox.Text)
    End Sub

    <Fact>
    Public Sub AddPlayer_RegistersNameEmailAndPassword()
        Own("testcarol")
        Start()
        Connect()
        Console.EditPlayerNameBox.Text = "testcarol"
        Console.EditPlayerPasswordBox.Text = "secret1"
        Console.EditPlayerEmailBox.Text = "carol@example.org"
        Console.AddPlayerButton.PerformClick()
        Dim id = IdOf("testcarol")
        Assert.Contains("testcarol", PlayerNames())
        Assert.Contains("""carol@example.org""", Bus("getRegistration", "int32:" & id))
        ' verifyPassword answers true only when the stored password matches.
        Assert.Contains("boolean true", Bus("verifyPassword", "int32:" & id, "string:secret1"))
        Assert.Equal({"ServerLoginForm"}, Dialogs)
    End Sub

    <Fact>
    Public Sub AddPlayer_NotConnectedOrAnEmptyField_ShowsItsDialogAndRegistersNothing()
        ' Own rather than Register, because testdave must not exist when the test starts.
        Own("testdave")
        Start()
        Console.Tabs.SelectTab(Console.ViewEditPlayers)
        Console.EditPlayerNameBox.Text = "testdave"
        Console.EditPlayerPasswordBox.Text = "secret"
        Console.EditPlayerEmailBox.Text = "dave@example.org"
        ' Not connected yet, so ConnectToAServer must be the first dialog shown.
        Console.AddPlayerButton.PerformClick()
        Assert.Equal("ConnectToAServer", Dialogs.First())
        Console.Tabs.SelectTab(Console.ServerDetails)
        Connect()
        ' Cleared so that only the dialog from the empty-password attempt is checked.
        Dialogs.Clear()
        Console.EditPlayerNameBox.Text = "testdave"
        Console.EditPlayerPasswordBox.Text = ""
        Console.EditPlayerEmailBox.Text = "dave@example.org"
        Console.AddPlayerButton.PerformClick()
        Assert.Equal({"FieldFill"}, Dialogs)
        Assert.Equal(-1, IdOf("testdave"))
    End Sub

    <Fact>
    Public Sub EditPlayer_SetsTheNewNameEmailAndPassword()
        Dim id = Register("testerin")
        ' The new name is owned too, so the renamed registration is removed after the test.
        Own("testerin2")
        Start()
        Connect()
        Console.PlayerList.SelectedItem = "testerin"
        Console.EditPlayerNameBox.Text = "testerin2"
        Console.EditPlayerEmailBox.Text = "erin@example.org"
        Console.EditPlayerPasswordBox.Text = "secret2"
        Console.EditPlayer.PerformClick()
        ' Reading by the old id shows the edit changed the same registration rather than adding a
        ' new one.
        Dim registration = Bus("getRegistration", "int32:" & id)
        Assert.Contains("""testerin2""", registration)
        Assert.Contains("""erin@example.org""", registration)
        Assert.Contains("boolean true", Bus("verifyPassword", "int32:" & id, "string:secret2"))
        Assert.Contains("testerin2", PlayerNames())
    End Sub

    <Fact>
    Public Sub RemovePlayer_CancelKeepsIt_OkUnregistersIt()
        Dim id = Register("testfrank")
        Start()
        Connect()
        Console.PlayerList.SelectedItem = "testfrank"
        ' ConfirmUnregister is still False, so the watcher clicks Cancel and the player stays.
        Console.RemovePlayer.PerformClick()
        Assert.Equal(id, IdOf("testfrank"))
        ConfirmUnregister = True
        Console.RemovePlayer.PerformClick()
        Assert.Equal(-1, IdOf("testfrank"))
        Assert.DoesNotContain("testfrank", PlayerNames())
        ' UnregisterConfirm counts twice, because the watcher forgets each dialog once it has
        ' answered it.
        Assert.Equal({"ServerLoginForm", "UnregisterConfirm", "UnregisterConfirm"}, Dialogs)
    End Sub
End Class
