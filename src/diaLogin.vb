Imports HttpPostRequestLib.Net
Public Class diaLogin

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim LoginRequest As HTTPPostRequest
        Dim host As String = txtHostname.Text.Trim()
        ' Only this hash from clsCrypto.MD5StringHash is sent and stored, never the typed
        ' password.
        Dim hash As String = clsCrypto.MD5StringHash(txtPassword.Text)
        ' User name and password are checked untrimmed, so spaces alone pass, while a host of only
        ' spaces counts as empty.
        If host = "" Or txtUsername.Text = "" Or txtPassword.Text = "" Then
            MessageBox.Show("Bitte fülle alle Felder aus!", "TecEdit", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Endpoint names are appended straight to the host, so a host tec becomes tec/ and the
        ' request goes to tec/login.php.
        If Not host.EndsWith("/") Then host &= "/"
        Try
            LoginRequest = New HTTPPostRequest(host & "login.php")
            LoginRequest.Post.Add("user", txtUsername.Text)
            LoginRequest.Post.Add("pass", hash)
            If LoginRequest.Submit().Trim() = "1" Then
                ' On the answer 1, the host, user name and hash go one per line into the file
                ' login in the working folder and into frmMain's fields, which the other dialogs'
                ' requests read.
                IO.File.WriteAllText("login", host & vbCrLf & txtUsername.Text & vbCrLf & hash)
                frmMain.hostname = host
                frmMain.username = txtUsername.Text
                frmMain.password = hash
                frmMain.UpdateController1.checkForUpdatesAsync()
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                MessageBox.Show("Deine Benutzerdaten stimmen nicht überein! Bitte versuche es erneut.", "TecEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            ' Any exception, even a failed write of the login file, is reported as an unreachable
            ' server.
            MessageBox.Show("Der Server ist nicht erreichbar! Bitte prüfe die Serveradresse.", "TecEdit", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub diaLogin_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Without a login the program cannot work: cancelling ends it.
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then End
    End Sub
End Class
