' Keeps line drawing inside a plot rectangle that spans ogx to ogx + lgra across and ogy to ogy +
' hgra down, resets the stored line points and tooltip, and repaints the area control when a date,
' combo or display type changes. Repaints happen only while flagregen is True, and combo3's index
' is stored in tipovisg before the repaint. CheckMin and CheckMax return the smallest and largest
' of three values.
Partial Public Class f_grafse
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works in place through ByRef, so the caller's point variables are changed. Any runtime error
    ''' is skipped by On Error Resume Next, leaving the points partly clipped.
    ''' </summary>
    Private Sub VerifyLine(ByRef p1x As Single, ByRef p1y As Single, ByRef p2x As Single, ByRef p2y As Single)
        On Error Resume Next

        Dim m As Double
        ' A vertical segment gets m = 0, the same as a horizontal one, so both are clipped by
        ' the two branches below that tell them apart by p2x - p1x.
        If p2x - p1x <> 0 Then m = (p2y - p1y) / (p2x - p1x) Else m = 0

        ' A horizontal segment has only its x values clamped; its y is left as given.
        If m = 0 And p2x - p1x <> 0 Then
            If p1x < ogx Then p1x = ogx
            If p1x > ogx + lgra Then p1x = ogx + lgra
            If p2x < ogx Then p2x = ogx
            If p2x > ogx + lgra Then p2x = ogx + lgra
        End If

        ' A vertical segment has only its y values clamped.
        If p2x - p1x = 0 Then
            If p1y < ogy Then p1y = ogy
            If p1y > ogy + hgra Then p1y = ogy + hgra
            If p2y < ogy Then p2y = ogy
            If p2y > ogy + hgra Then p2y = ogy + hgra
        End If

        ' Each y check comes before the matching x check, and every move recomputes the other
        ' coordinate from m, so the point stays on the line. Example with ogx = ogy = 0, lgra =
        ' hgra = 100, p1 = (50, 50), p2 = (150, 150): m = 1, p2y becomes 100 and p2x = (100 - 50)
        ' / 1 + 50 = 100.
        If m > 0 And p2x - p1x > 0 Then
            If p2y > ogy + hgra Then p2y = ogy + hgra : p2x = CSng((p2y - p1y) / m + p1x)
            If p2x > ogx + lgra Then p2x = ogx + lgra : p2y = CSng(p1y + m * (p2x - p1x))
            If p1y < ogy Then p1y = ogy : p1x = CSng(p2x - (p2y - p1y) / m)
            If p1x < ogx Then p1x = ogx : p1y = CSng(p2y - m * (p2x - p1x))
        End If

        ' With x rising and y falling, p2 can cross ogy and p1 can cross ogy + hgra.
        If m < 0 And p2x - p1x > 0 Then
            If p2y < ogy Then p2y = ogy : p2x = CSng((p2y - p1y) / m + p1x)
            If p2x > ogx + lgra Then p2x = ogx + lgra : p2y = CSng(p1y + m * (p2x - p1x))
            If p1y > ogy + hgra Then p1y = ogy + hgra : p1x = CSng(p2x - (p2y - p1y) / m)
            If p1x < ogx Then p1x = ogx : p1y = CSng(p2y - m * (p2x - p1x))
        End If

        ' Here p2 lies left of p1, so the edges each endpoint is checked against are swapped.
        If m > 0 And p2x - p1x < 0 Then
            If p2y < ogy Then p2y = ogy : p2x = CSng((p2y - p1y) / m + p1x)
            If p2x < ogx Then p2x = ogx : p2y = CSng(p1y + m * (p2x - p1x))
            If p1y > ogy + hgra Then p1y = ogy + hgra : p1x = CSng(p2x - (p2y - p1y) / m)
            If p1x > ogx + lgra Then p1x = ogx + lgra : p1y = CSng(p2y - m * (p2x - p1x))
        End If

        If m < 0 And p2x - p1x < 0 Then
            If p2y > ogy + hgra Then p2y = ogy + hgra : p2x = CSng((p2y - p1y) / m + p1x)
            If p2x < ogx Then p2x = ogx : p2y = CSng(p1y + m * (p2x - p1x))
            If p1y < ogy Then p1y = ogy : p1x = CSng(p2x - (p2y - p1y) / m)
            If p1x > ogx + lgra Then p1x = ogx + lgra : p1y = CSng(p2y - m * (p2x - p1x))
        End If
    End Sub
    Public Sub ClearVarGraph()
        linep1x = 0.0
        linep1y = 0.0
        linep2x = 0.0
        linep2y = 0.0
        linep3x = 0.0
        linep3y = 0.0
        ' Sets xprec, yprec and origyfib to 20000, and the three line points to zero.
        xprec = 20000
        yprec = 20000
        origyfib = 20000
        ' Static, so one ToolTip is kept across calls and its text on area is emptied each time.
        Static toolTip1 As New ToolTip
        toolTip1.AutoPopDelay = 2000
        toolTip1.ToolTipTitle = ""
        toolTip1.SetToolTip(area, "")
    End Sub

    Private Sub t_data1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_data1.ValueChanged
        On Error Resume Next
        If flagregen Then area.Refresh()
    End Sub

    Private Sub t_data2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_data2.ValueChanged
        On Error Resume Next
        If flagregen Then area.Refresh()
    End Sub
    Private Sub combo3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combo3.SelectedIndexChanged
        On Error Resume Next
        tipovisg = combo3.SelectedIndex
        If flagregen Then area.Refresh()
    End Sub

    Private Sub combo1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combo1.SelectedIndexChanged
        On Error Resume Next
        If flagregen Then area.Refresh()
    End Sub
    ''' <summary>
    ''' Returns Object because ris is untyped. When a equals b, b is kept.
    ''' </summary>
    Public Function CheckMin(ByVal a As Single, ByVal b As Single, ByVal c As Single)
        On Error Resume Next
        Dim ris
        If a < b Then ris = a Else ris = b
        If c < ris Then ris = c
        Return ris
    End Function
    Public Function CheckMax(ByVal a As Single, ByVal b As Single, ByVal c As Single)
        On Error Resume Next
        Dim ris
        If a > b Then ris = a Else ris = b
        If c > ris Then ris = c
        Return ris
    End Function


End Class
