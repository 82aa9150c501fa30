''' <summary>
''' Takes a trimmed file name for frmMain.choosenfile. Blank input shows a hint and keeps the dialog
''' open; anything else closes it with OK.
''' </summary>
Public Class diaChooseFilename

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If txtFilename.Text.Trim() = "" Then
            MessageBox.Show("Bitte gib einen Dateinamen ein!", "TecEdit", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        frmMain.choosenfile = txtFilename.Text.Trim()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
