Public Class ServerListTests
    Inherits ConsoleTest

    <Fact>
    Public Sub Start_MakesDataFolderAndListsSavedServers()
        If Directory.Exists(DataFolder) Then Directory.Delete(DataFolder, True)
        Start()
        Assert.Equal("", File.ReadAllText(ServerListFile))
        Assert.True(File.Exists(Path.Combine(DataFolder, "plink.exe")))
        Assert.Empty(Console.ServerList.Items)
        Console.Close()

        Start(Block("beta", "b.example", "bob", "22") & Block("alpha", "a.example", "al", "2200"))
        Assert.Equal({"alpha", "beta"}, Console.ServerList.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub AddServer_WritesBlockListsAndSelectsIt()
        Start()
        FillServerBoxes("local", "127.0.0.1", "2222", "murmuradmin")
        Console.AddServer.PerformClick()
        Assert.Equal(Block("local", "127.0.0.1", "murmuradmin", "2222").Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries), File.ReadAllLines(ServerListFile))
        Assert.Equal("local", Console.ServerList.SelectedItem)
        Assert.Empty(Dialogs)
    End Sub

    <Fact>
    Public Sub SelectServer_FillsTheBoxes()
        Start(Block("alpha", "a.example", "al", "2200") & Block("beta", "b.example", "bob", "22"))
        Console.ServerList.SelectedItem = "beta"
        Assert.Equal({"beta", "b.example", "22", "bob"}, {Console.ServerLabelBox.Text, Console.ServerAddressBox.Text, Console.ServerPortBox.Text, Console.ServerUsernameBox.Text})
    End Sub
End Class
