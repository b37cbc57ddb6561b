''' <summary>
''' Shows the Durchgangsmatrix of the transistor test: a row and a column for each of pins 1 to 6.
''' </summary>
Public Class F_TTestMatrix
End Class
