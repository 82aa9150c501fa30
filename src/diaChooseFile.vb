Imports HttpPostRequestLib.Net
Public Class diaChooseFile

    ''' <summary>
    ''' Refreshes on every showing and asks for the files of the computer held in
    ''' frmMain.choosencomputer, so that choice must come first.
    ''' </summary>
    Private Sub diaChooseFile_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        Dim FileRequest As HTTPPostRequest
        Dim fields() As String
        If Not Me.Visible Then Exit Sub
        lvFiles.Items.Clear()
        Try
            FileRequest = New HTTPPostRequest(frmMain.hostname & "getfiles.php")
            FileRequest.Post.Add("user", frmMain.username)
            FileRequest.Post.Add("pass", frmMain.password)
            FileRequest.Post.Add("id", frmMain.choosencomputer.ToString())
            For Each line As String In FileRequest.Submit().Split(New String() {vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                ' Each line is name|size in bytes. The size goes through CSng into
                ' clsCrypto.GetFileSize for the second column: a.lua|2048 gives a.lua and
                ' GetFileSize(2048).
                fields = line.Split("|"c)
                lvFiles.Items.Add(New ListViewItem(New String() {fields(0), clsCrypto.GetFileSize(CSng(fields(1)))}))
            Next
        Catch ex As Exception
            ' A failure, including a line without a size field, stops the filling with one
            ' message, and rows added before it stay.
            MessageBox.Show("Die Dateien konnten nicht geladen werden!", "TecEdit - Fehler!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If lvFiles.SelectedItems.Count = 0 Then
            MessageBox.Show("Bitte wähle eine Datei aus!", "TecEdit", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Only the name reaches frmMain; the size column is for display.
        frmMain.choosenfile = lvFiles.SelectedItems(0).Text
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
