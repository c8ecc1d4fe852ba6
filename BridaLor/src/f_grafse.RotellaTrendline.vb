' Handles mouse interaction on the chart area of f_grafse. The wheel shifts the displayed date
' range. Clicks are mapped from screen coordinates back to a trading day and a price, so that
' stored drawings in the ElementiGrafici table can be found and changed. Both editing routines
' share one pixel-to-data conversion: ogx, scalax, numval, numval2 and stepdt for x, and ogy,
' hgra, scalayg and minass for y. They also share one lookup, which picks the first element of the
' current title and view whose first point matches the click. SetTrendline then toggles a
' TRENDLINE marker in that element's Testo column, while ModifyEntityDB moves one of its anchor
' points to a second point; every routine runs under On Error Resume Next, so errors are never
' raised.
Imports System.Data.OleDb
Partial Public Class f_grafse
    Inherits System.Windows.Forms.Form

    'parametri grafico

    'dati grafico (date)


    Private Sub area_MouseWheel(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles area.MouseWheel
        ' With On Error Resume Next, a failing step is skipped silently instead of aborting the
        ' scroll, for example a date outside the picker's allowed range.
        On Error Resume Next
        ' flagregen is held False while the two date pickers are changed, and is set back to True
        ' just before the single Refresh at the end.
        flagregen = False
        ' With GraficoScrollWZoom on, only the start date moves, so the wheel widens or narrows
        ' the visible range; otherwise both dates move by the same amount and the window pans.
        If PreferenzeGenerali.GraficoScrollWZoom = True Then
            ' Days to shift: one notch with Delta 120 and 3 scroll lines gives 120*3/30 = 12 days,
            ' and a backward notch (Delta -120) gives -12.
            Dim velx As Integer = CInt(e.Delta * SystemInformation.MouseWheelScrollLines / 30)
            t_data1.Value = DateAdd("d", velx, t_data1.Value)
        Else
            Dim velx As Integer = CInt(e.Delta * SystemInformation.MouseWheelScrollLines / 30)
            t_data1.Value = DateAdd("d", velx, t_data1.Value)
            t_data2.Value = DateAdd("d", velx, t_data2.Value)
        End If
        flagregen = True
        area.Refresh()
    End Sub
    ''' <summary>
    ''' Toggles the TRENDLINE marker of the drawing element whose first point lies under the click
    ''' at (p1x, p1y). The element's Testo becomes TRENDLINE, or a single space if it already was
    ''' TRENDLINE.
    ''' </summary>
    Private Sub SetTrendline(ByVal p1x As Single, ByVal p1y As Single)
        On Error Resume Next
        Dim k As Integer
        Dim x1 As Integer
        Dim Data1 As Object = 0
        Dim myrn As Long = 0
        Dim Testo As String = ""

        ' Screen x becomes a day index: pixels from the plot origin times scalax, offset by the
        ' index of the first visible day. For example, numval 500, numval2 100, stepdt 0 and
        ' (p1x-ogx)*scalax = 25 give x1 = 425.
        x1 = CInt((p1x - ogx) * scalax) + (numval - numval2 - stepdt)
        ' Only indices inside the visible window give a date (the left edge is excluded, the last
        ' visible day included). Otherwise Data1 stays the Integer 0 and can never match in the
        ' loop below.
        If x1 > numval - numval2 - stepdt And x1 <= numval - stepdt Then Data1 = VettDatiGiorno(x1).Data

        ' A y inside the plot band is converted to a price by scaling with scalayg from minass; a
        ' y outside the band becomes 0.
        If p1y >= ogy And p1y <= ogy + hgra Then
            p1y = (p1y - ogy) * scalayg + minass
        Else
            p1y = 0
        End If

        'considero l'elemento cliccato (ammetto solo il clic preciso per ora)
        Dim objcmd As OleDbCommand = New OleDbCommand
        objcmd.Connection = DBConnessione2
        objcmd.CommandType = CommandType.Text
        cmdsql = "SELECT ElementiGrafici.RNTitolo, ElementiGrafici.Tipo, ElementiGrafici.DataP1, ElementiGrafici.ValoreP1, ElementiGrafici.DataP2, ElementiGrafici.ValoreP2, ElementiGrafici.DataP3, ElementiGrafici.ValoreP3, ElementiGrafici.Testo, ElementiGrafici.Colore, ElementiGrafici.Spessore, ElementiGrafici.TipoVisualizzazione, ElementiGrafici.RN FROM ElementiGrafici "
        ' Trim(Str(...)) strips the leading space that Str puts before non-negative numbers. Rows
        ' come sorted by first-point date, then by descending RN, so among elements sharing a date
        ' the highest RN is examined first.
        cmdsql = cmdsql + "WHERE ElementiGrafici.RNTitolo=" + Trim(Str(myrntitolo)) + " AND ElementiGrafici.TipoVisualizzazione=" + Trim(Str(tipovisg)) + " ORDER BY ElementiGrafici.DataP1, ElementiGrafici.RN DESC "
        objcmd.CommandText = cmdsql
        Dim da As OleDbDataAdapter = New OleDbDataAdapter
        da.SelectCommand = objcmd
        Dim ds As DataSet = New DataSet
        ' Fill opens DBConnessione2 itself if it is closed, and loads every element of the current
        ' title and view type.
        da.Fill(ds)
        If ds.Tables(0).Rows.Count > 0 Then
            For k = 0 To ds.Tables(0).Rows.Count - 1
                ' A row matches when its DataP1 equals the clicked date exactly and its ValoreP1
                ' lies within 1% of maxass - minass; with minass 100 and maxass 200 the tolerance
                ' is 1. The first match ends the search.
                If (TypeOf Data1 Is Date) AndAlso (Data1 = ds.Tables(0).Rows(k).Item(2)) AndAlso (Math.Abs(p1y - ds.Tables(0).Rows(k).Item(3)) < ((maxass - minass) / 100)) Then
                    myrn = ds.Tables(0).Rows(k).Item(12)
                    Testo = ds.Tables(0).Rows(k).Item(8)
                    Exit For
                End If
            Next
        End If
        ds = Nothing
        da = Nothing
        objcmd = Nothing
        'fine considerazione elemento

        If Trim(Testo) = "TRENDLINE" Then
            Testo = " "
        Else
            Testo = "TRENDLINE"
        End If

        ' SetParSQL gets its values in placeholder order: the text for %s, then the RN for %n.
        ' ExecuteNonQuery, unlike Fill, needs the connection already open, and a failure there is
        ' skipped by On Error Resume Next.
        cmdsql = "UPDATE ElementiGrafici SET Testo=%s WHERE RN=%n "
        SetParSQL(cmdsql, Testo, CStr(myrn))
        Dim objcmd1 As New OleDbCommand
        With objcmd1
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = cmdsql
            .ExecuteNonQuery()
        End With
        objcmd1 = Nothing
    End Sub
    ''' <summary>
    ''' Moves one anchor point of a drawing element. The first point (p1x, p1y) selects the element
    ''' by its first point, exactly as SetTrendline does, and the second point (p2x, p2y) supplies
    ''' the new date and value.
    ''' </summary>
    Private Sub ModifyEntityDB(ByVal p1x As Single, ByVal p1y As Single, ByVal p2x As Single, ByVal p2y As Single)
        On Error Resume Next
        Dim k As Integer
        Dim x1 As Integer
        Dim Data1 As Object = 0
        Dim Data2 As Object = 0
        Dim myrn As Long
        Dim MioTipo As String = ""


        ' This is the same x conversion as in SetTrendline, except that a click right of the last
        ' visible day is clamped to that day (index numval - stepdt). A click left of the window
        ' leaves Data1 as 0.
        x1 = CInt((p1x - ogx) * scalax) + (numval - numval2 - stepdt)
        If x1 > numval - numval2 - stepdt And x1 <= numval - stepdt Then
            Data1 = VettDatiGiorno(x1).Data
        Else
            If x1 > numval - stepdt Then
                Data1 = VettDatiGiorno(numval - stepdt).Data
            End If
        End If

        ' The second point is converted with the same clamping and gives the target date Data2.
        x1 = CInt((p2x - ogx) * scalax) + (numval - numval2 - stepdt)
        If x1 > numval - numval2 - stepdt And x1 <= numval - stepdt Then
            Data2 = VettDatiGiorno(x1).Data
        Else
            If x1 > numval - stepdt Then
                Data2 = VettDatiGiorno(numval - stepdt).Data
            End If
        End If

        ' Both y values use the same band test, so a second point outside the band stores the
        ' value 0.
        If p1y >= ogy And p1y <= ogy + hgra Then
            p1y = (p1y - ogy) * scalayg + minass
        Else
            p1y = 0
        End If
        If p2y >= ogy And p2y <= ogy + hgra Then
            p2y = (p2y - ogy) * scalayg + minass
        Else
            p2y = 0
        End If

        'considero l'elemento cliccato (ammetto solo il clic preciso per ora)
        Dim objcmd As OleDbCommand = New OleDbCommand
        objcmd.Connection = DBConnessione2
        objcmd.CommandType = CommandType.Text
        cmdsql = "SELECT ElementiGrafici.RNTitolo, ElementiGrafici.Tipo, ElementiGrafici.DataP1, ElementiGrafici.ValoreP1, ElementiGrafici.DataP2, ElementiGrafici.ValoreP2, ElementiGrafici.DataP3, ElementiGrafici.ValoreP3, ElementiGrafici.Testo, ElementiGrafici.Colore, ElementiGrafici.Spessore, ElementiGrafici.TipoVisualizzazione, ElementiGrafici.RN FROM ElementiGrafici "
        cmdsql = cmdsql + "WHERE ElementiGrafici.RNTitolo=" + Trim(Str(myrntitolo)) + " AND ElementiGrafici.TipoVisualizzazione=" + Trim(Str(tipovisg)) + " ORDER BY ElementiGrafici.DataP1, ElementiGrafici.RN DESC "
        objcmd.CommandText = cmdsql
        Dim da As OleDbDataAdapter = New OleDbDataAdapter
        da.SelectCommand = objcmd
        Dim ds As DataSet = New DataSet
        da.Fill(ds)
        If ds.Tables(0).Rows.Count > 0 Then
            For k = 0 To ds.Tables(0).Rows.Count - 1
                ' The first matching row supplies the RN and Tipo that choose the update below.
                ' With no match, MioTipo stays empty and none of the branches runs.
                If (TypeOf Data1 Is Date) AndAlso (Data1 = ds.Tables(0).Rows(k).Item(2)) AndAlso (Math.Abs(p1y - ds.Tables(0).Rows(k).Item(3)) < ((maxass - minass) / 100)) Then
                    myrn = ds.Tables(0).Rows(k).Item(12)
                    MioTipo = ds.Tables(0).Rows(k).Item(1)
                    Exit For
                End If
            Next
        End If
        ds = Nothing
        da = Nothing
        objcmd = Nothing
        'fine considerazione elemento

        If MioTipo = "LPSB" Then
            cmdsql = "UPDATE ElementiGrafici SET DataP2=%d, ValoreP2=%n WHERE RN=%n "
            ' Placeholders are filled in order: %d with Data2 as text, the first %n with the
            ' converted value p2y, the second %n with the RN.
            SetParSQL(cmdsql, CStr(Data2), CStr(p2y), CStr(myrn))
            Dim objcmd1 As New OleDbCommand
            With objcmd1
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            objcmd1 = Nothing
            Exit Sub
        End If
        If MioTipo = "LPSM" Then
            ' For LPSM, point 3 takes the second click, and points 1 and 2 stay as stored.
            cmdsql = "UPDATE ElementiGrafici SET DataP3=%d, ValoreP3=%n WHERE RN=%n "
            SetParSQL(cmdsql, CStr(Data2), CStr(p2y), CStr(myrn))
            Dim objcmd1 As New OleDbCommand
            With objcmd1
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            objcmd1 = Nothing
            Exit Sub
        End If
        If MioTipo = "LINE" Then
            cmdsql = "UPDATE ElementiGrafici SET DataP2=%d, ValoreP2=%n WHERE RN=%n "
            SetParSQL(cmdsql, CStr(Data2), CStr(p2y), CStr(myrn))
            Dim objcmd1 As New OleDbCommand
            With objcmd1
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            objcmd1 = Nothing
            Exit Sub
        End If
        If MioTipo = "LALL" Then
            cmdsql = "UPDATE ElementiGrafici SET DataP2=%d, ValoreP2=%n WHERE RN=%n "
            SetParSQL(cmdsql, CStr(Data2), CStr(p2y), CStr(myrn))
            Dim objcmd1 As New OleDbCommand
            With objcmd1
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            objcmd1 = Nothing
            Exit Sub
        End If
        If MioTipo = "LORI" Then
            cmdsql = "UPDATE ElementiGrafici SET DataP2=%d, ValoreP2=%n WHERE RN=%n "
            SetParSQL(cmdsql, CStr(Data2), CStr(p2y), CStr(myrn))
            Dim objcmd1 As New OleDbCommand
            With objcmd1
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            objcmd1 = Nothing
            Exit Sub
        End If
        If MioTipo = "LVER" Then
            cmdsql = "UPDATE ElementiGrafici SET DataP2=%d, ValoreP2=%n WHERE RN=%n "
            SetParSQL(cmdsql, CStr(Data2), CStr(p2y), CStr(myrn))
            Dim objcmd1 As New OleDbCommand
            With objcmd1
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            objcmd1 = Nothing
            Exit Sub
        End If
        If MioTipo = "TEXT" Then
            ' For TEXT, the first point itself is rewritten, so afterwards DataP1 and ValoreP1
            ' hold the second click's date and value rather than the ones used to find it.
            cmdsql = "UPDATE ElementiGrafici SET DataP1=%d, ValoreP1=%n WHERE RN=%n "
            SetParSQL(cmdsql, CStr(Data2), CStr(p2y), CStr(myrn))
            Dim objcmd1 As New OleDbCommand
            With objcmd1
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            objcmd1 = Nothing
            Exit Sub
        End If
        If MioTipo = "LALM" Then
            ' LALM, like LPSM and LPAR, writes to point 3.
            cmdsql = "UPDATE ElementiGrafici SET DataP3=%d, ValoreP3=%n WHERE RN=%n "
            SetParSQL(cmdsql, CStr(Data2), CStr(p2y), CStr(myrn))
            Dim objcmd1 As New OleDbCommand
            With objcmd1
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            objcmd1 = Nothing
            Exit Sub
        End If
        If MioTipo = "LATU" Then
            cmdsql = "UPDATE ElementiGrafici SET DataP2=%d, ValoreP2=%n WHERE RN=%n "
            SetParSQL(cmdsql, CStr(Data2), CStr(p2y), CStr(myrn))
            Dim objcmd1 As New OleDbCommand
            With objcmd1
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            objcmd1 = Nothing
            Exit Sub
        End If
        If MioTipo = "LORT" Then
            ' LORT rewrites point 1, so the element will be found at the new position by the next
            ' click lookup.
            cmdsql = "UPDATE ElementiGrafici SET DataP1=%d, ValoreP1=%n WHERE RN=%n "
            SetParSQL(cmdsql, CStr(Data2), CStr(p2y), CStr(myrn))
            Dim objcmd1 As New OleDbCommand
            With objcmd1
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            objcmd1 = Nothing
            Exit Sub
        End If
        If MioTipo = "LVET" Then
            ' LVET, like LORT, TEXT and LABQ, moves its first point.
            cmdsql = "UPDATE ElementiGrafici SET DataP1=%d, ValoreP1=%n WHERE RN=%n "
            SetParSQL(cmdsql, CStr(Data2), CStr(p2y), CStr(myrn))
            Dim objcmd1 As New OleDbCommand
            With objcmd1
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            objcmd1 = Nothing
            Exit Sub
        End If
        If MioTipo = "RETT" Then
            cmdsql = "UPDATE ElementiGrafici SET DataP2=%d, ValoreP2=%n WHERE RN=%n "
            SetParSQL(cmdsql, CStr(Data2), CStr(p2y), CStr(myrn))
            Dim objcmd1 As New OleDbCommand
            With objcmd1
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            objcmd1 = Nothing
            Exit Sub
        End If
        If MioTipo = "CIRC" Then
            cmdsql = "UPDATE ElementiGrafici SET DataP2=%d, ValoreP2=%n WHERE RN=%n "
            SetParSQL(cmdsql, CStr(Data2), CStr(p2y), CStr(myrn))
            Dim objcmd1 As New OleDbCommand
            With objcmd1
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            objcmd1 = Nothing
            Exit Sub
        End If
        If MioTipo = "LPAR" Then
            ' LPAR is the last of the three types that update point 3.
            cmdsql = "UPDATE ElementiGrafici SET DataP3=%d, ValoreP3=%n WHERE RN=%n "
            SetParSQL(cmdsql, CStr(Data2), CStr(p2y), CStr(myrn))
            Dim objcmd1 As New OleDbCommand
            With objcmd1
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            objcmd1 = Nothing
            Exit Sub
        End If
        If MioTipo = "LABQ" Then
            cmdsql = "UPDATE ElementiGrafici SET DataP1=%d, ValoreP1=%n WHERE RN=%n "
            SetParSQL(cmdsql, CStr(Data2), CStr(p2y), CStr(myrn))
            Dim objcmd1 As New OleDbCommand
            With objcmd1
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            objcmd1 = Nothing
            Exit Sub
        End If
        If MioTipo = "RFIB" Then
            cmdsql = "UPDATE ElementiGrafici SET DataP2=%d, ValoreP2=%n WHERE RN=%n "
            SetParSQL(cmdsql, CStr(Data2), CStr(p2y), CStr(myrn))
            Dim objcmd1 As New OleDbCommand
            With objcmd1
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            objcmd1 = Nothing
            Exit Sub
        End If
        If MioTipo = "FGAN" Then
            ' FGAN is the last type handled; any other Tipo reaches End Sub without writing
            ' anything.
            cmdsql = "UPDATE ElementiGrafici SET DataP2=%d, ValoreP2=%n WHERE RN=%n "
            SetParSQL(cmdsql, CStr(Data2), CStr(p2y), CStr(myrn))
            Dim objcmd1 As New OleDbCommand
            With objcmd1
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            objcmd1 = Nothing
            Exit Sub
        End If
    End Sub
End Class
