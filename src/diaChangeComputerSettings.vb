Imports HttpPostRequestLib.Net
Public Class diaChangeComputerSettings

    Private Sub diaChangeComputerSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Shows the id and description held in frmMain, so a computer must have been chosen before
        ' this dialog opens.
        lblComputer.Text = frmMain.choosencomputer.ToString()
        txtDescription.Text = frmMain.choosendesc
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim SettingsRequest As New HTTPPostRequest(frmMain.hostname & "setcomputer.php")
        Dim answer As String = ""
        SettingsRequest.Post.Add("user", frmMain.username)
        SettingsRequest.Post.Add("pass", frmMain.password)
        SettingsRequest.Post.Add("id", frmMain.choosencomputer.ToString())
        SettingsRequest.Post.Add("desc", txtDescription.Text)
        ' A failed request is swallowed and leaves answer empty, which the check below treats as a
        ' failure.
        Try
            answer = SettingsRequest.Submit()
        Catch ex As Exception
        End Try
        ' Only the answer 1 counts as saved. frmMain then takes the new description and the dialog
        ' closes with OK; otherwise the dialog stays open after the error message.
        If answer.Trim() = "1" Then
            frmMain.choosendesc = txtDescription.Text
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            MessageBox.Show("Die Einstellungen konnten nicht gespeichert werden!", "TecEdit - Fehler!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
End Class
