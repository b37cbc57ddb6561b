''' <summary>
''' A form that lists evaluation rows in a grid and lets the user hide the form, empty the grid, or
''' save every row to a chosen text file under a heading line.
''' </summary>
Public Class Auswert
  Private Sub B_Hide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Hide.Click
    Me.Hide()
  End Sub

  Private Sub B_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Clear.Click
    L_Auswert.Rows.Clear()
  End Sub

  Private Sub B_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Save.Click
    Dim row As DataGridViewRow
    Dim FileName As String
    D_FileSave.InitialDirectory = Application.StartupPath
    D_FileSave.Filter = "Textfiles (*.txt)|*.txt"
    If D_FileSave.ShowDialog = Windows.Forms.DialogResult.OK Then    'nur wenn OK dann:
      FileName = D_FileSave.FileName
      ' Output mode creates the file or overwrites an existing one, using file number 1.
      FileOpen(1, FileName, OpenMode.Output)
      PrintLine(1, "Protokoll-Auswertung")
      For Each row In L_Auswert.Rows
        ' Writes one line per row in the form "Wert : Anz : Nrs".
        PrintLine(1, L_Auswert.Item("Wert", row.Index).Value.ToString + " : " + L_Auswert.Item("Anz", row.Index).Value.ToString + " : " + L_Auswert.Item("Nrs", row.Index).Value.ToString)
      Next
      FileClose(1)
    End If
  End Sub
End Class
