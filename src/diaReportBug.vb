Imports HttpPostRequestLib.Net
Public Class diaReportBug

    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        Dim BugRequest As New HTTPPostRequest(frmMain.hostname & "reportbug.php")
        Dim answer As String = ""
        BugRequest.Post.Add("user", frmMain.username)
        BugRequest.Post.Add("pass", frmMain.password)
        BugRequest.Post.Add("text", txtReport.Text)
        ' Network failures are swallowed and leave answer empty, so the error branch below reports
        ' them.
        Try
            answer = BugRequest.Submit()
        Catch ex As Exception
        End Try
        ' Only the answer 1 counts as sent. The text is then cleared so the next report starts
        ' empty, while a failed report keeps it for another try.
        If answer.Trim() = "1" Then
            MessageBox.Show("Der Fehlerbericht wurde gesendet. Vielen Dank!", "TecEdit", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtReport.Clear()
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            MessageBox.Show("Der Fehlerbericht konnte nicht gesendet werden!", "TecEdit - Fehler!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
End Class
