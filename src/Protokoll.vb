''' <summary>
''' Summarises, saves or clears the grid Prot_Liste of this log form, and resets the shared
''' Mainform.ProtVals array and ProtSaved flag to begin a new measurement. The summary goes to the
''' grid of the Auswert form, which is shown and emptied before rows are added.
''' </summary>
Public Class Protokoll


    Private Sub B_Hide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Hide.Click
        'Erstellt die Auswertungsliste aus der Protokoll-Liste (durch Abfrage der gleichen Eintraege)
        Dim i As Integer
        Dim n As Integer
        Dim OK As Boolean
        Auswert.Show()
        Auswert.L_Auswert.Rows.Clear()
        If Prot_Liste.RowCount > 0 Then
            ' Sorting by Roh is what brings rows together; the inner loop only merges consecutive
            ' rows whose Wert matches, so each such run becomes one summary row.
            Prot_Liste.Sort(Prot_Liste.Columns("Roh"), System.ComponentModel.ListSortDirection.Ascending)
            Dim Vergleich As String
            Dim pn As String
            i = 0
            Do While i <= Prot_Liste.RowCount - 1
                n = 1
                Vergleich = CStr(Prot_Liste.Item("Wert", i).Value)
                pn = Prot_Liste.Item("Nr", i).Value.ToString
                i = i + 1
                OK = True
                ' Example: sorted Wert A, A, B with Nr 3, 5, 7 gives rows (A, 2, "3,5") and (B, 1,
                ' "7"); i is left on the first non-matching row for the next outer pass.
                Do While i <= Prot_Liste.RowCount - 1 And OK
                    If Prot_Liste.Item("Wert", i).Value = Vergleich Then
                        n = n + 1
                        pn = pn & "," & Prot_Liste.Item("Nr", i).Value.ToString
                        i = i + 1
                    Else
                        OK = False
                    End If
                Loop
                Auswert.L_Auswert.Rows.Add(Vergleich, n, pn)
            Loop
        End If
    End Sub


    Private Sub B_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Save.Click
        'Speichert den Inhalt der Protokoll-Liste 
        Dim Row As DataGridViewRow
        D_FileSave.InitialDirectory = Application.StartupPath
        D_FileSave.Filter = "Textfiles (*.txt)|*.txt"

        If D_FileSave.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim ZiPfad As String
            ZiPfad = D_FileSave.FileName
            ' Each line holds Nr, Typ, Wert and Roh joined by " : ", after a one-line header; file
            ' number 1 is closed again after the loop.
            FileOpen(1, ZiPfad, OpenMode.Output)
            PrintLine(1, "Bauteil-Protokoll")
            For Each Row In Prot_Liste.Rows
                PrintLine(1, Prot_Liste.Item("Nr", Row.Index).Value.ToString & " : " & Prot_Liste.Item("Typ", Row.Index).Value.ToString & " : " & Prot_Liste.Item("Wert", Row.Index).Value.ToString & " : " & Prot_Liste.Item("Roh", Row.Index).Value.ToString)
            Next
            FileClose(1)
        End If
    End Sub

    Private Sub B_NeuMess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_NeuMess.Click
        'Startet eine neue Messung, indem der Bauteile-Array Mainform.ProtVals geloescht wird
        Dim i As Byte
        ' Zeroing the array and clearing ProtSaved marks the measurement as new; the grid rows
        ' themselves stay until B_Clear is used.
        For i = 0 To Mainform.ProtVals.Length - 1
            Mainform.ProtVals(i) = 0.0
        Next
        Mainform.ProtSaved = False
        R_NeuMess.Checked = True
    End Sub

    Private Sub B_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Clear.Click
        'loescht die Eintraege in der Protokoll-Liste
        Prot_Liste.Rows.Clear()
    End Sub
End Class
