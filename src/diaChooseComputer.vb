Imports HttpPostRequestLib.Net
Public Class diaChooseComputer

    ''' <summary>
    ''' Reloads the list each time the dialog is shown. Hiding the dialog raises this event too, and
    ''' the Visible check skips that case.
    ''' </summary>
    Private Sub diaChooseComputer_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        Dim ComputerRequest As HTTPPostRequest
        If Not Me.Visible Then Exit Sub
        lvComputers.Items.Clear()
        Try
            ComputerRequest = New HTTPPostRequest(frmMain.hostname & "getcomputers.php")
            ComputerRequest.Post.Add("user", frmMain.username)
            ComputerRequest.Post.Add("pass", frmMain.password)
            ' Each non-empty answer line is id|description, split at the first | only. The id
            ' becomes the item text and the rest becomes its one subitem: 3|Büro|Keller gives id 3
            ' and description Büro|Keller.
            For Each line As String In ComputerRequest.Submit().Split(New String() {vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                lvComputers.Items.Add(New ListViewItem(line.Split(New Char() {"|"c}, 2)))
            Next
        Catch ex As Exception
            ' Any failure stops the filling and shows one message, and rows added before it stay
            ' in the list.
            MessageBox.Show("Die Computer konnten nicht geladen werden!", "TecEdit - Fehler!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If lvComputers.SelectedItems.Count = 0 Then
            MessageBox.Show("Bitte wähle einen Computer aus!", "TecEdit", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Copies the chosen id and description into frmMain, where the file and settings dialogs
        ' read them.
        frmMain.choosencomputer = CInt(lvComputers.SelectedItems(0).Text)
        frmMain.choosendesc = lvComputers.SelectedItems(0).SubItems(1).Text
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
