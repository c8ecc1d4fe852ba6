''' <summary>
''' Stand-in for RtlMoveMemory of Windows' kernel32.dll, which MMS2Mom declared as CopyMemoryCVI
''' and which cannot be had here: the first iBytes characters of hSource, one byte each as the
''' Declare passed them, are copied into hDest, the first as the low byte.
''' </summary>
Public Module Kernel32

    Public Sub CopyMemoryCVI(ByRef hDest As Short, ByVal hSource As String, ByVal iBytes As Integer)
        Dim b(1) As Byte
        BitConverter.GetBytes(hDest).CopyTo(b, 0)
        For i As Integer = 0 To Math.Min(iBytes, 2) - 1
            b(i) = CByte(Asc(hSource.Chars(i)))
        Next
        hDest = BitConverter.ToInt16(b, 0)
    End Sub

End Module
