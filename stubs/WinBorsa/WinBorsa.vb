''' <summary>
''' Stand-in for WINBORSA.EXE, the "Winborsa Miroto Data Client" that updates the MetaStock folder
''' it sits beside; frmMain starts it before importing that folder (Dati Odierni menu). Here there
''' is no data service to fetch from, so it ends at once and leaves the folder as it is.
''' </summary>
Module WinBorsa

    Sub Main()
    End Sub

End Module
