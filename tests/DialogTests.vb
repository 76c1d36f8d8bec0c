''' <summary>
''' Checks three dialog behaviours of the console. FieldFill appears when a server field is empty or
''' its label is already listed. ConnectToAServer appears when a login is refused. A Loading splash
''' sits over the console while an SSH command runs. Each test reads the names that ConsoleTest's
''' dialog watcher recorded and checks the console's state afterwards.
''' </summary>
Public Class DialogTests
    Inherits ConsoleTest

    <Fact>
    Public Sub AddServer_EmptyFieldOrListedLabel_ShowsFieldFillAndWritesNothing()
        ' The saved file contents; both refused adds must leave serverlist.txt byte for byte as it
        ' is.
        Dim saved = Block("local", LocalAddress, LocalUser, LocalPort)
        Start(saved)
        ' An empty address, so the first add is refused.
        FillServerBoxes("other", "", "22", "someone")
        Console.AddServer.PerformClick()
        ' Every field is filled this time, but the label matches the saved block, so the second
        ' add is refused as well.
        FillServerBoxes("local", "other.example", "22", "someone")
        Console.AddServer.PerformClick()
        Assert.Equal({"FieldFill", "FieldFill"}, Dialogs)
        Assert.Equal(saved, File.ReadAllText(ServerListFile))
    End Sub

    <Fact>
    Public Sub WrongPassword_ReturnsBlankListResetsConsoleAndShowsConnectToAServer()
        Start()
        FillServerBoxes("local", LocalAddress, LocalPort, LocalUser)
        ' Puts the console into its connected state by hand, so the test can see the failed login
        ' undo each part of it.
        Console.CurrentlyConnected = True
        Console.ConnectedServer = "local"
        Console.ConnectToServer.Enabled = False
        ' Called directly with the password, so no login dialog is shown. The asserts require a
        ' refused login to return a single empty string and reset the console.
        Dim names = New SSHManager().GetPlayerList(LocalUser, "not-the-password", LocalAddress, LocalPort)
        Assert.Equal({""}, names)
        Assert.False(Console.CurrentlyConnected)
        Assert.Equal("", Console.ConnectedServer)
        Assert.True(Console.ConnectToServer.Enabled)
        Assert.Equal({"ConnectToAServer"}, Dialogs)
    End Sub

    <Fact>
    Public Sub SshCommand_ShowsLoadingOverTheConsoleWhileItRuns()
        Start()
        Dim seen As String = Nothing
        Dim splash = Murmur_Admin.My.MyProject.Forms.LoadSplash
        Dim plinkArguments As New List(Of String)
        ' The handler runs as the splash becomes visible, while plink is still running. So the
        ' splash text and every plink command line, read NUL-separated from /proc, are captured at
        ' that moment.
        AddHandler splash.VisibleChanged, Sub()
                                              If Not splash.Visible Then Return
                                              seen = splash.LoadingBox.Text
                                              For Each plink In Diagnostics.Process.GetProcessesByName("plink")
                                                  plinkArguments.AddRange(File.ReadAllText("/proc/" & plink.Id & "/cmdline").Split(ChrW(0)))
                                              Next
                                          End Sub
        ' SuperUser is expected to map to id 0.
        Dim id = New SSHManager().UsernameToInfo(LocalUser, LocalPassword, LocalAddress, LocalPort, "SuperUser", 0)
        Assert.Equal(0, Convert.ToInt32(id))
        Assert.Equal("Loading...", seen)
        Assert.Contains(LocalUser & "@" & LocalAddress, plinkArguments)
        ' Plink's arguments are readable from /proc, and the password must not be among them.
        Assert.DoesNotContain(LocalPassword, plinkArguments)
        ' The splash must be placed exactly over the console and be disposed once the command
        ' returns.
        Assert.Equal(Console.Location, splash.Location)
        Assert.True(splash.IsDisposed)
    End Sub
End Class
