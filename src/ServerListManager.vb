Imports System.IO

Public Class ServerListManager

    Public Sub UpdateServerList(ByRef ListTo As ListBox)

        Dim CurrentDirectory As String = My.Computer.FileSystem.CurrentDirectory
        Dim DataFolder As String = CurrentDirectory & "/data/"

        ListTo.Items.Clear()
        Dim serverlist As StreamReader = My.Computer.FileSystem.OpenTextFileReader(DataFolder & "serverlist.txt") 'Start reading to the server list file
        Dim readline As String
        Dim templist(0) As String

        Dim i As Integer = 0

        Do While serverlist.EndOfStream = False 'While there are incomming lines

            readline = serverlist.ReadLine

            If readline.Contains("startserver ") = True Then
                ReDim Preserve templist(i)
                ' Drops the 12 characters of "startserver ", which AddServer always writes at the
                ' start of the line.
                readline = readline.Remove(0, 12)
                templist(i) = readline
                i += 1
            End If

        Loop

        ' templist(0) stays Nothing when no server line was read, so an empty file leaves the list
        ' empty instead of passing a Nothing item to AddRange.
        If Not templist(0) = Nothing Then

            ListTo.Items.AddRange(templist)

        End If

        serverlist.Close()

    End Sub

    Public Sub AddServer(ByVal ServerLabel As String, ByVal ServerAddress As String, ByVal ServerUsername As String, ByVal ServerPort As Integer, ByVal ListTo As ListBox)

        Dim DataFolder As String = My.Computer.FileSystem.CurrentDirectory & "\data\"

        ' Duplicate labels are refused because RemoveServer and PopulateFields find a block by its
        ' label. On any failed check the FieldFill dialog is shown instead.
        If Not (ServerLabel = "") And Not (ServerAddress = "") And Not (ServerUsername = "") And Not (ListTo.Items.Contains(ServerLabel)) Then

            Dim serverlist As StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(DataFolder & "serverlist.txt", True) 'Start writing to the server list file
            serverlist.NewLine = vbCrLf 'CR LF on every platform, as RemoveServer counts it
            serverlist.Write("startserver " & ServerLabel) 'Write the server label between indications
            serverlist.WriteLine()
            serverlist.Write("    address=" & ServerAddress)
            serverlist.WriteLine()
            serverlist.Write("    username=" & ServerUsername)
            serverlist.WriteLine()
            serverlist.Write("    port=" & ServerPort)
            serverlist.WriteLine()
            serverlist.Write("endserver " & ServerLabel)
            serverlist.WriteLine()
            serverlist.Flush()
            serverlist.Close() 'End writing to the file

            UpdateServerList(ListTo)
            ' The list is sorted, so the new server is looked up by its label.
            ListTo.SetSelected(ListTo.Items.IndexOf(ServerLabel), True)


        Else : FieldFill.ShowDialog()

        End If

    End Sub

    Public Sub RemoveServer(ByVal ServerLabel As String, ByVal ServerList As ListBox)

        'Will be replacing a block of text between two strings
        Dim CurrentDirectory As String = My.Computer.FileSystem.CurrentDirectory
        Dim DataFolder As String = CurrentDirectory & "\data\"

        Dim SearchString As String = My.Computer.FileSystem.ReadAllText(DataFolder & "serverlist.txt") 'puts the contents of the file into a string

        ' Each search takes the whole line with its CR LF, so label "a" doesn't match "ab". A label
        ' that is not in the file, such as "" when nothing is selected, leaves the file as it is.
        Dim StartOfBlock As Integer = SearchString.IndexOf("startserver " & ServerLabel & vbCrLf) 'get the index of the start of the block to remove
        If StartOfBlock = -1 Then Exit Sub
        Dim EndOfBlock As Integer = SearchString.IndexOf("endserver " & ServerLabel & vbCrLf) 'get the index of the end of the block to remove
        Dim End_startserver As String = "endserver " & ServerLabel 'find how many index points 'endserver thisserver' takes up
        Dim NumberOfIndex As Integer = End_startserver.Length

        ' Removes from "startserver <label>" through "endserver <label>" plus 2 for the
        ' CR LF the writer added. For label "a" with "endserver a" at index 40, that is 40 + 11 +
        ' 2 = 53 characters from index 0.
        SearchString = SearchString.Remove(StartOfBlock, EndOfBlock - StartOfBlock + NumberOfIndex + 2) ' remove the block of server info plus the last index space, plus 2 'next line' characters

        My.Computer.FileSystem.WriteAllText(DataFolder & "serverlist.txt", SearchString, False) 'finaly write the updated file
        UpdateServerList(ServerList)

    End Sub

    Public Sub PopulateFields(ByVal ListItemFrom As String, ByVal LabelField As TextBox, ByVal AddressField As TextBox, ByVal PortField As TextBox, ByVal UsernameField As TextBox)
        Dim CurrentDirectory As String = My.Computer.FileSystem.CurrentDirectory
        Dim DataFolder As String = CurrentDirectory & "/data/"
        Dim serverlist As StreamReader = My.Computer.FileSystem.OpenTextFileReader(DataFolder & "serverlist.txt") 'Start reading to the server list file


        Dim readline As String = "ThisIsAPlaceholderLine" 'we need a placeholder string to start from
        ' Only the whole line "startserver <label>" stops the loop, so an address line that reads
        ' as the label doesn't. If nothing matches, ReadLine returns Nothing at end of file and the
        ' Equals call throws.
        Do While Not readline.Equals("startserver " & ListItemFrom) 'While there is no complete search
            readline = serverlist.ReadLine 'begin reading to the first line
        Loop 'this should leave readline as the line that starts a block, found by the name of the selected server



        ' Offsets match what AddServer writes: "    address=" is 12 characters, "    username=" is
        ' 13 and "    port=" is 9, so the three lines must follow the start line in that order.
        Dim ThisServerAddress As String = serverlist.ReadLine.Remove(0, 12)
        Dim ThisServerUserName As String = serverlist.ReadLine.Remove(0, 13)
        Dim ThisServerPort As String = serverlist.ReadLine.Remove(0, 9)
        LabelField.Text = ListItemFrom
        AddressField.Text = ThisServerAddress
        UsernameField.Text = ThisServerUserName
        PortField.Text = ThisServerPort

        serverlist.Close() 'reading is finished, release the file

    End Sub

End Class
