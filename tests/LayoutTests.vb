''' <summary>
''' Checks that the boxes on the shown tab end 5 pixels short of their split panel's right edge.
''' This must hold at start, right after a resize, and after switching to a tab that was hidden
''' until then.
''' </summary>
Public Class LayoutTests
    Inherits ConsoleTest

    <Fact>
    Public Sub ShownTab_StretchesItsBoxesToThePanelEdgeLess5()
        Start()
        Dim box = Console.ServerLabelBox
        Assert.Equal(Console.ServerDetailsSplit.Panel2.Width - box.Location.X - 5, box.Width)
        Console.Size = New Drawing.Size(700, 500) ' no DoEvents: a resize by the user raises no Paint under Mono
        Assert.Equal(Console.ServerDetailsSplit.Panel2.Width - box.Location.X - 5, box.Width)
        Console.Tabs.SelectTab(Console.ViewEditPlayers)
        Application.DoEvents()
        box = Console.EditPlayerNameBox
        ' The box on the tab that was hidden must get a real width once shown, not zero or less.
        Assert.InRange(box.Width, 1, Integer.MaxValue)
        Assert.Equal(Console.ViewEditPlayersSplit.Panel2.Width - box.Location.X - 5, box.Width)
    End Sub
End Class
