Imports System.IO

Public Class SSHManager

    ' ======================================================================================================================
    'General
    ' ======================================================================================================================

    'This will recieve the command to send, send it, and return the servers response
    Private Function Sendcommand(ByVal username As String, ByVal password As String, ByVal serveraddress As String, ByVal serverport As Integer, ByVal commandtosend As String)
        'Mono doesn't have a compatable SSH library at the moment, so have to use plink from Putty
        'Does have the advantage that it is neatly closes the connection with our command

        Dim datafolder As String = My.Computer.FileSystem.CurrentDirectory & "\data\"

        'Compose the plink arguments from included variables, each passed as a single argument
        Dim PlinkStart As New ProcessStartInfo("plink")
        ' The whole remote command is one local argument, and the remote shell splits it, which is
        ' why the user-supplied pieces inside are ShellQuote'd. The port is an Integer and needs
        ' no quoting.
        ' The password reaches plink in a file only this user can read, not on its command line.
        Dim PasswordFile As String = Path.GetTempFileName()
        File.WriteAllText(PasswordFile, password)
        PlinkStart.Arguments = "-pwfile " & QuoteArgument(PasswordFile) & " -ssh " & QuoteArgument(username & "@" & serveraddress) & " -P " & serverport.ToString & " " & QuoteArgument(commandtosend)
        PlinkStart.UseShellExecute = False
        PlinkStart.CreateNoWindow = True
        PlinkStart.RedirectStandardOutput = True

        Dim PlinkProcess As Process = Nothing
        Try
            PlinkProcess = Process.Start(PlinkStart) 'Run plink so we can use it's listed functions...
        Catch ex As System.ComponentModel.Win32Exception
            PlinkProcess = Nothing
        End Try

        Dim PlinkOutput As String = ""
        If PlinkProcess IsNot Nothing Then
            ' Output is read on another task while plink runs; otherwise a reply larger than the
            ' pipe buffer would block plink and HasExited would never turn true.
            Dim OutputReader As System.Threading.Tasks.Task(Of String) = System.Threading.Tasks.Task.Run(Function() PlinkProcess.StandardOutput.ReadToEnd())

            LoadSplash.Show() 'If the process is running, loading... will apear in the textbox
            Do Until PlinkProcess.HasExited = True 'Waiting for plink to finish


                LoadSplash.Location = MurmurAdminConsole.Location
                LoadSplash.Refresh()
                LoadSplash.Focus() 'Loading box will stay up until plink has finished its work

            Loop 'from here on, plink has finished and we can start working with its output

            LoadSplash.Close()

            PlinkOutput = OutputReader.Result
            PlinkProcess.Close()
        End If
        File.Delete(PasswordFile)

        My.Computer.FileSystem.WriteAllText(datafolder & "returnedoutput.txt", PlinkOutput, False)

        ' Empty output, including the case where plink could not start, is treated as a lost
        ' connection. The console is reset, the connect dialog is shown and "" is returned, and
        ' callers check for that.
        If My.Computer.FileSystem.FileExists(datafolder & "returnedoutput.txt") = True And Not My.Computer.FileSystem.ReadAllText(datafolder & "returnedoutput.txt") = "" Then
            Return My.Computer.FileSystem.ReadAllText(datafolder & "returnedoutput.txt")

        Else : MurmurAdminConsole.CurrentlyConnected = False
            MurmurAdminConsole.ConnectedServer = ""
            MurmurAdminConsole.ConnectedServerAddress = ""
            MurmurAdminConsole.ConnectedServerUserName = ""
            MurmurAdminConsole.ConnectToServer.Enabled = True
            MurmurAdminConsole.PlayerListLabel.Text = "Player List"
            MurmurAdminConsole.PlayerList.Items.Clear()

            MurmurAdminConsole.EditPlayerEmailBox.Text = ""
            MurmurAdminConsole.EditPlayerNameBox.Text = ""
            MurmurAdminConsole.EditPlayerPasswordBox.Text = ""

            ConnectToAServer.ShowDialog()
            Return ""

        End If


    End Function

    'Quotes a value as one program argument for the local command line
    Private Shared Function QuoteArgument(ByVal value As String) As String
        ' Follows Windows command-line parsing. Backslashes are doubled only before a quote or the
        ' closing quote, and a quote gets 2n+1 backslashes. For example, a"b c becomes "a\"b c".
        ' Text with no space, tab, line break or quote is returned unchanged. An empty value
        ' becomes "" so it still counts as one argument.
        If value <> "" AndAlso value.IndexOfAny(New Char() {" "c, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf, """"c}) < 0 Then Return value
        Dim builder As New System.Text.StringBuilder("""")
        Dim backslashes As Integer = 0
        For Each c As Char In value
            If c = "\"c Then
                backslashes += 1
            ElseIf c = """"c Then
                builder.Append("\"c, backslashes * 2 + 1)
                builder.Append(c)
                backslashes = 0
            Else
                builder.Append("\"c, backslashes)
                builder.Append(c)
                backslashes = 0
            End If
        Next
        ' Trailing backslashes are doubled so the closing quote is not escaped: a b\ becomes "a
        ' b\\".
        builder.Append("\"c, backslashes * 2)
        builder.Append(""""c)
        Return builder.ToString()
    End Function

    'Quotes a value as one word for the remote shell
    Private Shared Function ShellQuote(ByVal value As String) As String
        ' POSIX single quoting: each embedded ' becomes '\'' (close, escaped quote, reopen), so
        ' it's becomes 'it'\''s'.
        Return "'" & value.Replace("'", "'\''") & "'"
    End Function

    ' ======================================================================================================================
    'For the usernames..
    ' ======================================================================================================================

    Public Function GetPlayerList(ByVal username As String, ByVal password As String, ByVal serveraddress As String, ByVal serverport As Integer)
        ' The bus option is quoted with its "--" so it stays one word however the text box is
        ' filled.
        Dim BaseCommand As String = "dbus-send " & ShellQuote("--" & MurmurAdminConsole.ServerBusBox.Text) & " --print-reply --dest=net.sourceforge.mumble.murmur --type=method_call /" & MurmurAdminConsole.VserverNumber.Value.ToString & " net.sourceforge.mumble.Murmur.getPlayerNames array:int32:"
        'BaseCommand is the default dbus command, it's ammended to represent each player (and later used on the servers reply)
        Dim CurrentDirectory As String = My.Computer.FileSystem.CurrentDirectory

        'Set up each batch of 100 users to be requested
        Dim GroupOfOneHundredIndexes As String = ""
        Dim i As Integer = 0 'Index
        Dim Condition As Integer


        'Set up the return data ahead
        Dim blankarray(0) As String
        blankarray(0) = "" 'just in case a blank string
        Dim PlayerNames(0) As String

        'Reply variable, needed before loop
        Dim SeverReturned As String

        ' The loop only ends on an empty reply or on a reply containing the text of
        ' emptyoutputpart.txt from the working directory.
        Do
            Condition = 0
            GroupOfOneHundredIndexes = "" 'each request asks for its own batch of 100
            Do Until Condition > 99
                ' Each pass appends indexes i*100 through i*100+99, each followed by a comma,
                ' after the "array:int32:" that ends BaseCommand.
                GroupOfOneHundredIndexes = GroupOfOneHundredIndexes & (Condition + (i * 100)).ToString & ","
                Condition += 1
            Loop
            'Create a command string with an array requesting the information of the first 100 players (index 0 - 99, index i starts at 0 and increases with every loop)

            'Send the command and recieve the reply
            SeverReturned = Sendcommand(username, password, serveraddress, serverport, BaseCommand & GroupOfOneHundredIndexes)

            'Check server reply
            If SeverReturned = "" Then 'Error, give blank array
                Return blankarray

            ElseIf SeverReturned.Contains(My.Computer.FileSystem.ReadAllText(CurrentDirectory & "\emptyoutputpart.txt")) Then
                'No more players to tell from, output the list
                ReDim Preserve PlayerNames(0 To PlayerNames.Length - 2) 'the last player will usualy be a repeat, removing extra recorded username
                ' PlayerNames always ends with one unfilled slot added after each stored name; the
                ' ReDim above drops it, leaving an empty array when no name was stored.
                Return PlayerNames

            Else

                'get loose from the variables around
                SeverReturned = SeverReturned.Replace(" string ", "")
                SeverReturned = SeverReturned.Remove(0, SeverReturned.IndexOf("""")) 'will recieve something like "username1" "username2" "username3"

                While SeverReturned.Contains("""") = True 'as long as there is a linestring to examin
                    'Add it to the list and move on
                    SeverReturned = SeverReturned.Remove(0, 1)
                    ' An empty quoted name ("") has its closing quote at index 0 and is not
                    ' stored.
                    If Not SeverReturned.IndexOf("""") = 0 Then
                        PlayerNames(PlayerNames.Length - 1) = SeverReturned.Substring(0, SeverReturned.IndexOf(""""))

                        ' The name goes into the last slot and then the array grows, which keeps
                        ' the spare slot.
                        ReDim Preserve PlayerNames(0 To PlayerNames.Length) 'change the size of the array for the new entry of a string
                    End If

                    'Remove the leading string so that SeverReturned will show the next username in the list of returned names

                    If SeverReturned.Contains("""") Then

                        ' Removes through the closing quote, then up to the next opening quote, so
                        ' the next pass starts at a quote.
                        SeverReturned = SeverReturned.Remove(0, SeverReturned.IndexOf("""") + 1)

                        If SeverReturned.Contains("""") Then

                            SeverReturned = SeverReturned.Remove(0, SeverReturned.IndexOf(""""))

                        End If
                    End If
                    'for the next loop

                End While


                i += 1 'add the index number
            End If
            'Create a command string with an array requesting the information of the second 100 players (index 100 - 199, index i starts at 1)

        Loop

    End Function

    Public Function CreatePlayer(ByVal username As String, ByVal password As String, ByVal serveraddress As String, ByVal serverport As Integer, ByVal NewPlayersUsername As String, ByVal NewPlayersEmail As String, ByVal NewPlayersPassword As String)

        Dim BaseCommand As String = "dbus-send " & ShellQuote("--" & MurmurAdminConsole.ServerBusBox.Text) & " --print-reply --dest=net.sourceforge.mumble.murmur --type=method_call /" & MurmurAdminConsole.VserverNumber.Value.ToString & " net.sourceforge.mumble.Murmur.registerPlayer " & ShellQuote("string:" & NewPlayersUsername) 'create a string to be sent that ammends a dbus action
        Dim SeverReturned As String = Sendcommand(username, password, serveraddress, serverport, BaseCommand) 'Send the command and set SeverReturned to the returned data

        ' -1 signals that the send failed.
        If SeverReturned = "" Then Return -1

        Dim NewPlayerID As Integer
        Dim x As Integer = SeverReturned.IndexOf("int32")
        ' x + 6 skips "int32" plus the one separator before the ID. Convert.ToInt32 throws
        ' FormatException if the rest is not a single integer.
        SeverReturned = SeverReturned.Remove(0, x + 6)
        NewPlayerID = Convert.ToInt32(SeverReturned)

        ' The player is registered by name first, and the returned ID is then used to set name,
        ' email and password. This reply is not checked.
        Dim EditPlayer As String = "dbus-send " & ShellQuote("--" & MurmurAdminConsole.ServerBusBox.Text) & " --print-reply --dest=net.sourceforge.mumble.murmur --type=method_call /" & MurmurAdminConsole.VserverNumber.Value.ToString & " net.sourceforge.mumble.Murmur.setRegistration int32:" & NewPlayerID & " " & ShellQuote("string:" & NewPlayersUsername) & " " & ShellQuote("string:" & NewPlayersEmail) & " " & ShellQuote("string:" & NewPlayersPassword) 'create a string to be sent that sets the new players information
        Sendcommand(username, password, serveraddress, serverport, EditPlayer) 'Send the command
        Return NewPlayerID

    End Function

    ''' <summary>
    ''' WantedItem 0 is the ID and 1 to 3 are the three strings in reply order. Any other value
    ''' throws IndexOutOfRangeException. A failed send returns "".
    ''' </summary>
    Public Function UsernameToInfo(ByVal username As String, ByVal password As String, ByVal serveraddress As String, ByVal serverport As Integer, ByVal PlayerUserName As String, ByVal WantedItem As Integer)
        Dim SingleUserGathered(3) As String 'Will include all information required of a user
        Dim BaseCommand As String = "dbus-send " & ShellQuote("--" & MurmurAdminConsole.ServerBusBox.Text) & " --print-reply --dest=net.sourceforge.mumble.murmur --type=method_call /" & MurmurAdminConsole.VserverNumber.Value.ToString & " net.sourceforge.mumble.Murmur.getRegisteredPlayers " & ShellQuote("string:" & PlayerUserName) 'create a string to be sent that ammends a dbus action of collecting a players information
        Dim SeverReturned As String = Sendcommand(username, password, serveraddress, serverport, BaseCommand) 'Send the command and set SeverReturned to the returned data

        If SeverReturned = "" Then Return ""
        SeverReturned = SeverReturned.Remove(0, SeverReturned.IndexOf("int32 ") + 6)
        SingleUserGathered(0) = SeverReturned.Substring(0, SeverReturned.IndexOf("string ")).Replace(" ", "")
        ' + 8 skips "string " (7 characters) and the opening quote; each field then runs to its
        ' closing quote.
        SeverReturned = SeverReturned.Remove(0, SeverReturned.IndexOf("string ") + 8)
        SingleUserGathered(1) = SeverReturned.Substring(0, SeverReturned.IndexOf(""""))
        SeverReturned = SeverReturned.Remove(0, SeverReturned.IndexOf("string ") + 8)
        SingleUserGathered(2) = SeverReturned.Substring(0, SeverReturned.IndexOf(""""))
        SeverReturned = SeverReturned.Remove(0, SeverReturned.IndexOf("string ") + 8)
        SingleUserGathered(3) = SeverReturned.Substring(0, SeverReturned.IndexOf(""""))
        Return SingleUserGathered(WantedItem)

    End Function

    Public Sub EditPlayer(ByVal username As String, ByVal password As String, ByVal serveraddress As String, ByVal serverport As Integer, ByVal PlayerID As Integer, ByVal NewUsername As String, ByVal NewEmail As String, ByVal NewPassword As String)


        ' The "string:" prefix is inside the quotes, so each value stays one shell word even with
        ' spaces or quotes.
        Dim EditPlayer As String = "dbus-send " & ShellQuote("--" & MurmurAdminConsole.ServerBusBox.Text) & " --print-reply --dest=net.sourceforge.mumble.murmur --type=method_call /" & MurmurAdminConsole.VserverNumber.Value.ToString & " net.sourceforge.mumble.Murmur.setRegistration int32:" & PlayerID & " " & ShellQuote("string:" & NewUsername) & " " & ShellQuote("string:" & NewEmail) & " " & ShellQuote("string:" & NewPassword)
        'change the details of the current selected player using dbus
        Sendcommand(username, password, serveraddress, serverport, EditPlayer) 'Send the command

    End Sub

    Public Sub DeletePlayer(ByVal username As String, ByVal password As String, ByVal serveraddress As String, ByVal serverport As Integer, ByVal PlayerID As Integer)

        ' PlayerID is an Integer, so it is sent unquoted.
        Dim DeletePlayer As String = "dbus-send " & ShellQuote("--" & MurmurAdminConsole.ServerBusBox.Text) & " --print-reply --dest=net.sourceforge.mumble.murmur --type=method_call /" & MurmurAdminConsole.VserverNumber.Value.ToString & " net.sourceforge.mumble.Murmur.unregisterPlayer int32:" & PlayerID.ToString
        'Delete the player using dbus
        Sendcommand(username, password, serveraddress, serverport, DeletePlayer) 'Send the command

    End Sub


End Class
