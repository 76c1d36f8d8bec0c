''' <summary>
''' Covers the server list kept in serverlist.txt: listing at start, then adding, selecting,
''' removing and updating servers. Each action is checked against the exact file text built with
''' Block and against the list box. The file is compared byte for byte, so block order, field order
''' and line endings all matter. The list itself is expected in sorted order.
''' </summary>
Public Class ServerListTests
    Inherits ConsoleTest

    <Fact>
    Public Sub Start_MakesDataFolderAndListsSavedServers()
        ' Deleting the data folder shows that start-up recreates it with an empty serverlist.txt
        ' and a plink.exe.
        If Directory.Exists(DataFolder) Then Directory.Delete(DataFolder, True)
        Start()
        Assert.Equal("", File.ReadAllText(ServerListFile))
        Assert.True(File.Exists(Path.Combine(DataFolder, "plink.exe")))
        Assert.Empty(Console.ServerList.Items)
        ' Closing first lets the second Start show the console again with the new file.
        Console.Close()

        Start(Block("beta", "b.example", "bob", "22") & Block("alpha", "a.example", "al", "2200"))
        ' Beta is saved before alpha but alpha is listed first.
        Assert.Equal({"alpha", "beta"}, Console.ServerList.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub AddServer_WritesBlockListsAndSelectsIt()
        Dim saved = Block("zulu", "z.example", "zed", "22")
        Start(saved)
        FillServerBoxes("local", "127.0.0.1", "2222", "murmuradmin")
        Console.AddServer.PerformClick()
        ' The new block is appended after the saved one. Block takes the user before the port,
        ' unlike FillServerBoxes.
        Assert.Equal(saved & Block("local", "127.0.0.1", "murmuradmin", "2222"), File.ReadAllText(ServerListFile))
        Assert.Equal({"local", "zulu"}, Console.ServerList.Items.Cast(Of String))
        Assert.Equal("local", Console.ServerList.SelectedItem)
        Assert.Equal("127.0.0.1", Console.ServerAddressBox.Text)
        Assert.Empty(Dialogs)
    End Sub

    <Fact>
    Public Sub SelectServer_FillsTheBoxes()
        ' alpha's address line reads as the label beta and must not be taken for beta's block.
        Start(Block("alpha", "beta", "al", "2200") & Block("beta", "b.example", "bob", "22"))
        Console.ServerList.SelectedItem = "beta"
        Assert.Equal({"beta", "b.example", "22", "bob"}, {Console.ServerLabelBox.Text, Console.ServerAddressBox.Text, Console.ServerPortBox.Text, Console.ServerUsernameBox.Text})
        ' Clearing the selection must leave the boxes as they were.
        Console.ServerList.ClearSelected()
        Assert.Equal("b.example", Console.ServerAddressBox.Text)
    End Sub

    Private Sub AddServers(ParamArray labels As String())
        For Each label In labels
            FillServerBoxes(label, label & ".example", "22", "user")
            Console.AddServer.PerformClick()
        Next
    End Sub

    <Fact>
    Public Sub RemoveServer_FirstThenLast_LeavesTheOtherWhole()
        Start()
        ' "ab" starts with "a", so removing "a" must not cut into ab's block.
        AddServers("ab", "a", "b", "c")
        Console.ServerList.SelectedItem = "a"
        Console.RemoveServer.PerformClick()
        Console.ServerList.SelectedItem = "c"
        Console.RemoveServer.PerformClick()
        Console.RemoveServer.PerformClick() ' nothing is selected now
        Assert.Equal(Block("ab", "ab.example", "user", "22") & Block("b", "b.example", "user", "22"), File.ReadAllText(ServerListFile))
        Assert.Equal({"ab", "b"}, Console.ServerList.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub UpdateServer_ListedLabelShowsFieldFill_NewLabelReplacesTheBlock()
        Start()
        AddServers("a", "b", "c")
        Console.ServerList.SelectedItem = "b"
        Console.ServerLabelBox.Text = "a"
        ' Renaming b to the listed label a is refused with FieldFill.
        Console.UpdateServer.PerformClick()
        Assert.Equal({"FieldFill"}, Dialogs)
        Console.ServerLabelBox.Text = "b2"
        Console.ServerAddressBox.Text = "new.example"
        Console.UpdateServer.PerformClick()
        ' The new label b2 removes b's block and appends its own at the end, while the list stays
        ' sorted.
        Assert.Equal(Block("a", "a.example", "user", "22") & Block("c", "c.example", "user", "22") & Block("b2", "new.example", "user", "22"), File.ReadAllText(ServerListFile))
        Assert.Equal({"a", "b2", "c"}, Console.ServerList.Items.Cast(Of String))
        Console.ServerList.SelectedItem = "a"
        Console.ServerUsernameBox.Text = "admin"
        Console.UpdateServer.PerformClick()
        ' Updating a also moves its block to the end of the file.
        Assert.Equal(Block("c", "c.example", "user", "22") & Block("b2", "new.example", "user", "22") & Block("a", "a.example", "admin", "22"), File.ReadAllText(ServerListFile))
        ' Only the refused rename showed a dialog.
        Assert.Single(Dialogs)
    End Sub
End Class
