' Declares two plain value structures inside the form: one pairing a Boolean flag with a Double,
' and one holding an X and Y pair of Singles.
Partial Friend Class Mainform
    Inherits System.Windows.Forms.Form

    Public Structure MessWert
        Public OK As Boolean
        Public Zeit As Double
    End Structure

    Public Structure XYset
        Public X As Single
        Public Y As Single
    End Structure

End Class
