' Clears both console text boxes when the console reset button is clicked.
Imports Microsoft.VisualBasic.Compatibility.[Object]
Imports System.Threading.Thread

Partial Public Class Form1
    Private Sub btnConsoleReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConsoleReset.Click
        txtConsoleInDecimal.Text = ""
        txtConsoleKopie.Text = ""
    End Sub


End Class
