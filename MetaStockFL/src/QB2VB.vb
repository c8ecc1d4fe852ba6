''' <summary>
''' QuickBASIC's conversions of a four-character string to a Single, as the MetaStock files hold
''' them. Each character is one byte in file order, recovered with Asc.
''' </summary>
Public Module QB2VB

    ''' <summary>
    ''' A little-endian IEEE single.
    ''' </summary>
    Public Function CVS(ByVal S As String) As Single
        Return BitConverter.ToSingle(GetBytes(S), 0)
    End Function

    ''' <summary>
    ''' A Microsoft Binary Format single: byte 3 is the exponent (0 means zero), bit 7 of byte 2
    ''' the sign, the rest the mantissa.
    ''' </summary>
    Public Function CVSMBF(ByVal S As String) As Single
        Dim b() As Byte = GetBytes(S)
        Dim Esp As Integer = b(3) - 2
        If b(3) <= 2 Then Return 0
        Dim ieee() As Byte = {b(0), b(1), CByte((b(2) And &H7F) Or ((Esp And 1) << 7)), CByte((b(2) And &H80) Or (Esp >> 1))}
        Return BitConverter.ToSingle(ieee, 0)
    End Function

    Private Function GetBytes(ByVal S As String) As Byte()
        Dim b(3) As Byte
        For i As Integer = 0 To 3
            b(i) = CByte(Asc(Mid(S, i + 1, 1)))
        Next
        Return b
    End Function

End Module
