' Part of the PICMax board stand-in: the transistor tester extension.
Module Tester
    Function Measure(address As Byte, poti As Byte, mask As Byte, part As String, wiper As Byte) As Byte()
        Dim result As New List(Of Byte)
        For pin As Integer = 0 To 7
            If (mask And (1 << pin)) <> 0 Then result.Add(0)
        Next
        Return result.ToArray()
    End Function
End Module
