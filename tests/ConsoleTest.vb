''' <summary>
''' Starts the program's own console (its My.Forms default instance, as the program shows it) with
''' the exe folder as its data folder, and answers every modal dialog the program opens, so that no
''' test waits on one: the password dialog gets the next of Passwords typed and OK clicked,
''' UnregisterConfirm gets OK clicked when ConfirmUnregister, else Cancel, and any other dialog is
''' closed (Close from a timer leaves a modal form open under Mono, so its DialogResult is set).
''' Their names are kept in Dialogs.
''' </summary>
Public MustInherit Class ConsoleTest
    Implements IDisposable

    ' The account that scripts/start-local-server.sh makes.
    Protected Const LocalAddress As String = "127.0.0.1"
    Protected Const LocalPort As String = "2222"
    Protected Const LocalUser As String = "murmuradmin"
    Protected Const LocalPassword As String = "murmuradmin"

    Protected Console As MurmurAdminConsole
    Protected ReadOnly DataFolder As String = Path.Combine(Murmur_Admin.My.MyProject.Application.Info.DirectoryPath, "data")
    Protected ReadOnly Dialogs As New List(Of String)
    Protected ReadOnly Passwords As New Queue(Of String)
    Protected ConfirmUnregister As Boolean = False
    Private ReadOnly Answered As New HashSet(Of Form)
    Private WithEvents DialogWatch As New Timer With {.Interval = 50}

    Protected Sub New()
        If File.Exists(ServerListFile) Then File.Delete(ServerListFile)
        DialogWatch.Start()
    End Sub

    Protected ReadOnly Property ServerListFile As String
        Get
            Return Path.Combine(DataFolder, "serverlist.txt")
        End Get
    End Property

    ''' <summary>Shows the console as the program starts it; saved is written to serverlist.txt first.</summary>
    Protected Sub Start(Optional saved As String = Nothing)
        If saved IsNot Nothing Then Directory.CreateDirectory(DataFolder) : File.WriteAllText(ServerListFile, saved)
        Console = Murmur_Admin.My.MyProject.Forms.MurmurAdminConsole
        Console.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>A serverlist.txt block as the program writes it.</summary>
    Protected Shared Function Block(label As String, address As String, user As String, port As String) As String
        Return "startserver " & label & vbCrLf & "    address=" & address & vbCrLf & "    username=" & user & vbCrLf & "    port=" & port & vbCrLf & "endserver " & label & vbCrLf
    End Function

    Protected Sub FillServerBoxes(label As String, address As String, port As String, user As String)
        Console.ServerLabelBox.Text = label
        Console.ServerAddressBox.Text = address
        Console.ServerPortBox.Text = port
        Console.ServerUsernameBox.Text = user
    End Sub

    ''' <summary>Connect To Server against the local server, typing its password into the dialog.</summary>
    Protected Sub Connect()
        FillServerBoxes("local", LocalAddress, LocalPort, LocalUser)
        Passwords.Enqueue(LocalPassword)
        Console.ConnectToServer.PerformClick()
    End Sub

    Private Sub DialogWatch_Tick(sender As Object, e As EventArgs) Handles DialogWatch.Tick
        For Each dialog In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal AndAlso f.Visible).ToList()
            If Answered.Add(dialog) Then Dialogs.Add(dialog.Name)
            If TypeOf dialog Is ServerLoginForm And Passwords.Count > 0 Then
                Dim login = DirectCast(dialog, ServerLoginForm)
                login.PasswordBox.Text = Passwords.Dequeue()
                login.OKButton.PerformClick()
                If login.PasswordBox.Text = "" Then Continue For ' refused: the dialog stays open
            ElseIf TypeOf dialog Is UnregisterConfirm Then
                Dim confirm = DirectCast(dialog, UnregisterConfirm)
                Call If(ConfirmUnregister, confirm.OK_Button, confirm.Cancel_Button).PerformClick()
            Else
                dialog.DialogResult = DialogResult.Cancel
            End If
            Answered.Remove(dialog) ' closed: its next showing counts again
        Next
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        DialogWatch.Stop()
        If Console IsNot Nothing Then Console.Close()
    End Sub
End Class
