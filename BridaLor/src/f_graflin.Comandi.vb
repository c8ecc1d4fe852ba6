' Handles the user commands of a chart form: it redraws the graph when combo4 changes, resets the
' window size, copies the chart to the clipboard, moves the form between docked in frmMain and
' floating, and opens online help. The shared flag flagregen gates the redraw and the MDI
' reassignments; while it is False, the dock menus only flip their checks.
Imports System.Data.OleDb

Partial Public Class f_graflin
    Inherits System.Windows.Forms.Form

    Private Sub combo4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combo4.SelectedIndexChanged
        If flagregen = True Then DrawGraph()
    End Sub

    Private Sub gra1_ChartSelected(ByVal sender As System.Object, ByVal e As AxMSChart20Lib._DMSChartEvents_ChartSelectedEvent) Handles gra1.ChartSelected

    End Sub

    Private Sub gra1_DblClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gra1.DblClick

        ' Double-clicking the chart resets the form to a fixed 664 by 446 size.
        Me.Width = 664
        Me.Height = 446
    End Sub

    Private Sub SaveImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveImage.Click
        gra1.EditCopy()
    End Sub
    Private Sub DockWindow_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DockWindow.CheckStateChanged
        On Error Resume Next
        If DockWindow.Checked = True Then
            If flagregen = True Then Me.MdiParent = frmMain
            ' Setting the other item raises its handler, which sets this item to the value it
            ' already has, so no further change event fires and the pair stays mutually exclusive.
            UnDockWindow.Checked = False
        Else
            If flagregen = True Then SganciaMdi(Me) : Me.MdiParent = Nothing
            UnDockWindow.Checked = True
        End If
    End Sub
    Private Sub UnDockWindow_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnDockWindow.CheckStateChanged
        On Error Resume Next
        If UnDockWindow.Checked = True Then
            If flagregen = True Then SganciaMdi(Me) : Me.MdiParent = Nothing
            DockWindow.Checked = False
        Else
            If flagregen = True Then Me.MdiParent = frmMain
            DockWindow.Checked = True
        End If
    End Sub

    Private Sub Aiuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Aiuto.Click

        ' Errors from the shell call are ignored, so a failed launch shows nothing.
        On Error Resume Next
        ' The working directory is the root of the program's drive, e.g. "C:\" from
        ' "C:\Apps\Tool". SW_SHOWNORMAL shows the window normally.
        MMain.ShellExecute(Me.Handle.ToInt32, vbNullString, "https://www.helpsite.example/guida-online/grafico-multiplo-lineare", vbNullString, Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", SW_SHOWNORMAL)
    End Sub
End Class
