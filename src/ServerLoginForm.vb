''' <summary>
''' Saves the typed password to MurmurAdminConsole.ConnectedServerPassword and closes on OK; an
''' empty box only beeps, keeping the form open.
''' </summary>
Public Class ServerLoginForm

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        If Not PasswordBox.Text = "" Then
            MurmurAdminConsole.ConnectedServerPassword = PasswordBox.Text
            Me.Close()
        Else : My.Computer.Audio.PlaySystemSound(Media.SystemSounds.Beep)


        End If

    End Sub
End Class
