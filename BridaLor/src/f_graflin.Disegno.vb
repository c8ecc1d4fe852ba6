' Draws a multi-line chart in the MSChart control gra1 from the daily closings in the Valori
' table. For each of twelve preference slots that is set, it queries that id's rows between
' t_data1 and t_data2 and walks every calendar day with a cursor over the date-ordered rows. It
' fills one Single array per slot with the raw closing, or with the percentage change from the
' first closing, as combo3 selects, and fills missing days as combo4 selects. Only after every
' array is filled does it size the chart and write every par1-th day into one column per enabled
' slot. The counters I, indice and par1 and the datelabel array are reused at every stage.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports MSChart20Lib
Partial Public Class f_graflin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no parameters. The date range comes from t_data1 and t_data2, the value mode from
    ''' combo3, the gap mode from combo4, and the slot ids and colours from PreferenzeGenerali. It
    ''' runs two passes in a fixed order: first it fills one array per enabled slot, then it sizes
    ''' gra1 and copies the arrays into it. This order is needed because ColumnCount and RowCount
    ''' depend on counts that exist only once the first pass ends. If any enabled slot returns no
    ''' rows, it shows a message and leaves before the second pass, so no new data reaches the
    ''' chart.
    ''' </summary>
    Public Sub DrawGraph()
        ' Holds the red, green and blue parts that LongToRGB produces for one series pen at a
        ' time. It is overwritten for each enabled slot in the chart pass.
        Dim colore As MMain.StructColorRGB
        ' The percentage of the current slot in DIFFERENZA % TOTALE mode. It stays zero until a
        ' second stored closing arrives, because the first closing only sets the base.
        Dim lastvalore!
        Dim dtaAdapt As OleDb.OleDbDataAdapter
        Dim cmmOpen1 As OleDb.OleDbCommand
        Dim dtsGet1 As DataSet
        ' Declared without a type, so under Option Strict Off these are Object variables. They
        ' hold dates from DateAdd and from the first column of the fetched rows, and the equality
        ' tests and DateDiff calls on them are resolved at run time.
        Dim data, conta_data, data_fine
        Dim I%, a%, conta_max%, curr_vals!
        ' precedente_assente is an Integer used as a flag. It starts False (0) in each value loop
        ' and becomes True (-1) once a stored row has been written, which is what allows
        ' interpolation from a previous row. indice is the cursor into the fetched rows and, in
        ' the chart pass, the running column number.
        Dim precedente_assente%, indice%
        ' One Single array per preference slot. Each is ReDim'd only inside its own slot's block,
        ' so the arrays of disabled slots stay Nothing. The chart pass reads an array only under
        ' the same LineareTitoloN test, so it never touches one that was not allocated.
        Dim var1!(), var2!(), var3!(), var4!(), var5!(), var6!(), var7!(), var8!(), var9!(), var10!(), var11!(), var12!()

        Dim datelabel()
        ' differenza is the per-day step of an interpolation. par1 is first the day span between
        ' two stored rows and later the chart sampling step. par2 is the number of chart rows, I1
        ' counts the filled days of a gap, and primovalore_perdifftotale is the base closing for
        ' percentages. data_inizio_superiore and data_fine_superiore hold the values, not dates,
        ' at the two ends of a gap.
        Dim differenza!, par1%, par2%, I1%, primovalore_perdifftotale!, data_inizio_superiore!, data_fine_superiore!

        ' Paired with CursorOn on every way out of this method: each of the twelve early exits and
        ' the normal end call it.
        CursorOff("Elaborazione del Grafico Multiplo ...")
        PrintMsg("Elaborazione del Grafico Multiplo ...")

        '========================================================
        gra1.Repaint = True
        ' A white frame and fill for the plot backdrop. Only colour, style and width are set here;
        ' no data is touched.
        With gra1.Backdrop
            .Frame.FrameColor.Set(255, 255, 255) 'perimetro sfondo del grafico
            .Frame.Style = VtFrameStyle.VtFrameStyleSingleLine
            .Frame.Width = 3
            .Fill.Brush.FillColor.Set(255, 255, 255) 'sfondo grafico
        End With
        '=========================================================
        gra1.ShowLegend = True
        ' Legend styling: black frame, white fill and black text. The numeric location and frame
        ' style codes are passed to the control as they stand.
        With gra1.Legend
            .Location.LocationType = 6 ' posizione della legenda
            .Backdrop.Frame.FrameColor.Set(0, 0, 0) 'colore del riquadro della legenda
            .Backdrop.Frame.Style = 1
            .Backdrop.Frame.Width = 30
            .Backdrop.Fill.Brush.FillColor.Set(255, 255, 255) 'sfondo della legenda
            .VtFont.VtColor.Set(0, 0, 0) 'colore dei caratteri della legenda
        End With
        '==========================================================
        With gra1.Plot.Axis(VtChAxisId.VtChAxisIdX).Pen : .Width = 10 : End With
        ' The X axis is the category axis that carries one point per sampled day. Its pen and
        ' label font use the same dark grey as both Y axes.
        gra1.Plot.Axis(VtChAxisId.VtChAxisIdX).Pen.VtColor.Set(15, 15, 15) 'colore della asse x
        With gra1.Plot.Axis(VtChAxisId.VtChAxisIdX).Labels.Item(1).VtFont
            .Style = 0
            .Name = "Arial"
            .Size = 8
            .VtColor.Set(15, 15, 15)
        End With
        ' X-axis labels get their own alignment and orientation values, with word wrap off so that
        ' each dd-MM-yy label stays on one line.
        With gra1.Plot.Axis(VtChAxisId.VtChAxisIdX).Labels.Item(1).TextLayout
            .HorzAlignment = 1
            .VertAlignment = 1
            .Orientation = 3
            .WordWrap = False
        End With
        ' One label and one tick every 21 categories. With, say, 400 chart rows this gives about
        ' 19 labelled dates instead of 400 overlapping ones.
        With gra1.Plot.Axis(VtChAxisId.VtChAxisIdX).CategoryScale
            .DivisionsPerLabel = 21
            .DivisionsPerTick = 21
            .LabelTick = True
        End With
        gra1.Plot.Axis(VtChAxisId.VtChAxisIdX).Tick.Style = 0 ' scala con tacche

        With gra1.Plot.Axis(VtChAxisId.VtChAxisIdY).Pen : .Width = 10 : End With
        gra1.Plot.Axis(VtChAxisId.VtChAxisIdY).Pen.VtColor.Set(15, 15, 15) 'colore della asse Y
        With gra1.Plot.Axis(VtChAxisId.VtChAxisIdY).Labels.Item(1).VtFont
            .Style = 0
            .Name = "Arial"
            .Size = 8
            .VtColor.Set(15, 15, 15)
        End With
        With gra1.Plot.Axis(VtChAxisId.VtChAxisIdY).Labels.Item(1).TextLayout
            .HorzAlignment = 2
            .VertAlignment = 2
            .Orientation = 1
        End With
        With gra1.Plot.Axis(VtChAxisId.VtChAxisIdY).CategoryScale
            .DivisionsPerLabel = 1
            .DivisionsPerTick = 1
            .LabelTick = True
        End With
        gra1.Plot.Axis(VtChAxisId.VtChAxisIdY).Tick.Style = 3 ' scala con tacche
        ' The primary value axis gets Auto plus fixed bounds of 0 to 20, with 10 major and 1 minor
        ' division. The same values are repeated for the secondary axis below.
        With gra1.Plot.Axis(VtChAxisId.VtChAxisIdY).ValueScale
            .auto = True
            .Maximum = 20
            .Minimum = 0
            .MajorDivision = 10
            .MinorDivision = 1
        End With

        '================================================== IMPOSTAZIONI DEI SUBPLOT
        gra1.Plot.Axis(VtChAxisId.VtChAxisIdX).AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleNull ' senza griglia verticale
        ' Grid: no vertical lines from the X axis, solid light-grey horizontal lines from the Y
        ' axis, and solid minor lines on the secondary Y axis.
        gra1.Plot.Axis(VtChAxisId.VtChAxisIdY).AxisGrid.MajorPen.Style = VtPenStyle.VtPenStyleSolid 'griglia orizzontale
        gra1.Plot.Axis(VtChAxisId.VtChAxisIdY2).AxisGrid.MinorPen.Style = VtPenStyle.VtPenStyleSolid
        gra1.Plot.Axis(VtChAxisId.VtChAxisIdX).AxisGrid.MajorPen.VtColor.Set(191, 191, 191) ' colore griglia=grigio
        gra1.Plot.Axis(VtChAxisId.VtChAxisIdY).AxisGrid.MajorPen.VtColor.Set(191, 191, 191) ' colore griglia=grigio
        gra1.Plot.Axis(VtChAxisId.VtChAxisIdY).AxisGrid.MinorPen.VtColor.Set(191, 191, 191) ' colore griglia=grigio


        ' The secondary Y axis gets the same pen, font, alignment and value scale as the primary
        ' one, but labels and ticks only every 21 categories.
        With gra1.Plot.Axis(VtChAxisId.VtChAxisIdY2).Pen : .Width = 10 : End With
        gra1.Plot.Axis(VtChAxisId.VtChAxisIdY2).Pen.VtColor.Set(15, 15, 15) 'colore della asse Y
        With gra1.Plot.Axis(VtChAxisId.VtChAxisIdY2).Labels.Item(1).VtFont
            .Style = 0
            .Name = "Arial"
            .Size = 8
            .VtColor.Set(15, 15, 15)
        End With
        With gra1.Plot.Axis(VtChAxisId.VtChAxisIdY2).Labels.Item(1).TextLayout
            .HorzAlignment = 2
            .VertAlignment = 2
            .Orientation = 1
        End With
        With gra1.Plot.Axis(VtChAxisId.VtChAxisIdY2).CategoryScale
            .DivisionsPerLabel = 21
            .DivisionsPerTick = 21
            .LabelTick = True
        End With
        gra1.Plot.Axis(VtChAxisId.VtChAxisIdY2).Tick.Style = 3 ' scala con tacche
        With gra1.Plot.Axis(VtChAxisId.VtChAxisIdY2).ValueScale
            .auto = True
            .Maximum = 20
            .Minimum = 0
            .MajorDivision = 10
            .MinorDivision = 1
        End With

        '=================================== PER QUANTI TITOLI SERVE IL GRAFICO

        conta_max = 0
        ' An inclusive count of calendar days. From the 1st to the 10th, DateDiff gives 9, so a is
        ' 10 and the loops visit days 0 to 9. Every slot array and the chart sampling are sized
        ' from this one number.
        a = DateDiff("d", t_data1.Value, t_data2.Value) + 1
        ' Bounds are 0 to a, one element more than the loops use, so index a is never written.
        ReDim datelabel(a)
        ' The slot value is used twice: as the enable test, where zero means the slot is skipped,
        ' and through CInt as the RNTitolo id in the query. The same pattern repeats for slots 2
        ' to 12, each with its own array.
        If PreferenzeGenerali.LineareTitolo1 Then ' traccia i linea il titolo 1
            ReDim var1(a)
            ' Counted here so that the chart pass can set ColumnCount before writing any series.
            conta_max = conta_max + 1
            ' ORDER BY Valori.Data is required. The day loop moves a single cursor forward and
            ' matches only the row at that cursor, so rows out of date order would be passed over
            ' as missing days.
            cmdsql = "SELECT Valori.Data, Valori.Chiusura, Valori.Differenza, Valori.RNTitolo FROM Valori "
            cmdsql = cmdsql & "WHERE Valori.RNTitolo=? AND "
            cmdsql = cmdsql & "Valori.Data>=? AND "
            cmdsql = cmdsql & "Valori.Data<=? "
            cmdsql = cmdsql & "ORDER BY Valori.Data "

            cmmOpen1 = New OleDb.OleDbCommand
            With cmmOpen1
                ' If the connection is closed, the adapter's Fill opens it and closes it again
                ' afterwards; if it is already open, Fill leaves it open.
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                ' OleDb binds the ? markers by position, not by name, so these three Add calls
                ' must stay in the order id, start date, end date.
                .Parameters.Add("@RNTitolo", OleDb.OleDbType.Integer).Value = CInt(PreferenzeGenerali.LineareTitolo1)
                ' .Date drops the time of day, so both bounds are midnight values, the same form
                ' as the DateAdd dates the loop compares rows against.
                .Parameters.Add("@Data1", OleDb.OleDbType.Date).Value = t_data1.Value.Date
                .Parameters.Add("@Data2", OleDb.OleDbType.Date).Value = t_data2.Value.Date
            End With
            dtaAdapt = New OleDb.OleDbDataAdapter
            dtaAdapt.SelectCommand = cmmOpen1
            dtsGet1 = New DataSet
            ' Fill puts the rows into Tables(0). Of the four selected columns, only column 0 (the
            ' date) and column 1 (the closing) are read afterwards.
            dtaAdapt.Fill(dtsGet1)
            ' An empty result stops the whole chart, not just this slot. The arrays already filled
            ' are dropped, and the series data in gra1 is not touched.
            If dtsGet1.Tables(0).Rows.Count = 0 Then
                MsgBox("Titolo o Indice non trovato in Archivio !!!   Riselezionare nelle Impostazioni dei Grafici ...", MsgBoxStyle.Critical, PGLABEL)
                CursorOn()
                Exit Sub
            End If
            data = t_data1.Value.Date
            I = 0
            indice = 0
            ' UCase makes the mode test case-insensitive. A combo3 text that matches neither
            ' VALORE nor DIFFERENZA % TOTALE leaves var1 all zeros.
            If UCase(combo3.Text) = "VALORE" Then
                ' This state belongs to the current slot only. It is reset so that a previous
                ' slot's last value does not leak into this slot's gaps.
                lastvalore = 0#
                curr_vals = 0#
                precedente_assente = False
                Do While I < a
                    data = DateAdd("d", I, t_data1.Value.Date)
                    ' Once indice equals the row count, every stored row has been used, and the
                    ' remaining days go to the tail branch below.
                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                        ' Matches only when the row under the cursor carries exactly this day.
                        ' Example: with rows for the 1st and the 4th, day 1 matches, days 2 and 3
                        ' do not, and day 4 matches the second row.
                        If dtsGet1.Tables(0).Rows(indice).Item(0) = data Then ' data in archivio significa che esiste il valore!
                            ' The closing is converted to Single, which keeps about seven
                            ' significant digits.
                            var1(I) = dtsGet1.Tables(0).Rows(indice).Item(1)
                            curr_vals = var1(I)
                            datelabel(I) = data
                            ' Marks that a stored row now lies behind the cursor, which is the
                            ' precondition for interpolating the next gap.
                            precedente_assente = True
                            ' This test is always true here because the enclosing test already
                            ' passed. indice can therefore reach the row count, which hands the
                            ' later days to the tail branch.
                            If indice <> dtsGet1.Tables(0).Rows.Count Then
                                indice = indice + 1
                            End If

                        Else
                            ' NULLI writes zero for a missing day. curr_vals is left alone, so
                            ' nothing later depends on that zero.
                            If UCase(combo4.Text) = "NULLI" Then
                                var1(I) = 0#
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                ' LINEARI carries the last stored closing forward. Example: 10 on
                                ' Monday and 12 on Thursday give 10 for Tuesday and Wednesday.
                                ' Days before the first stored row get 0, the reset value of
                                ' curr_vals.
                                var1(I) = curr_vals
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                ' Interpolation needs a stored row on each side of the gap.
                                ' Without an earlier row, the day falls to the carry branch below.
                                If precedente_assente Then
                                    ' indice is at least 1 here, because the flag is set only
                                    ' after a row has been consumed. Stepping back reads that
                                    ' previous row.
                                    If indice Then
                                        indice = indice - 1
                                    End If
                                    conta_data = dtsGet1.Tables(0).Rows(indice).Item(0) 'data precedente esistente
                                    data_inizio_superiore = dtsGet1.Tables(0).Rows(indice).Item(1)
                                    ' Stepping forward again puts the cursor back on the row after
                                    ' the gap, so the net change to indice is zero. That row is
                                    ' then matched normally once the loop reaches its date.
                                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                                        indice = indice + 1
                                    End If
                                    data_fine = dtsGet1.Tables(0).Rows(indice).Item(0) 'data seguente esistente
                                    data_fine_superiore = dtsGet1.Tables(0).Rows(indice).Item(1)
                                    ' The linear step per day. Example: 10 on the 3rd and 18 on
                                    ' the 7th give differenza 8, par1 4 and a step of 2, so the
                                    ' 4th, 5th and 6th get 12, 14 and 16.
                                    differenza = data_fine_superiore - data_inizio_superiore
                                    par1 = DateDiff("d", conta_data, data_fine)
                                    differenza = differenza / par1
                                    For I1 = 1 To par1 - 1
                                        var1(I) = data_inizio_superiore + (I1 * differenza)
                                        datelabel(I) = data
                                        I = I + 1
                                        data = DateAdd("d", I, t_data1.Value.Date)
                                    Next
                                    I = I - 1
                                Else
                                    ' INTERPOLATI before the first stored row has nothing to start
                                    ' from, so it uses curr_vals, which is still 0.
                                    var1(I) = curr_vals
                                    datelabel(I) = data
                                End If
                            End If
                        End If
                    Else
                        ' Days after the last stored row repeat the last value, whatever combo4
                        ' says. If the range ends on the 10th and the last row is the 8th, the 9th
                        ' and 10th copy the 8th.
                        var1(I) = curr_vals
                        datelabel(I) = data
                    End If
                    I = I + 1
                Loop
            ElseIf UCase(combo3.Text) = "DIFFERENZA % TOTALE" Then
                ' Percentage mode. Every stored closing becomes its change against the first
                ' stored closing of the range, and gaps are filled from those percentages.
                lastvalore = 0#
                curr_vals = 0#
                primovalore_perdifftotale = 0#
                precedente_assente = False
                Do While I < a
                    data = DateAdd("d", I, t_data1.Value.Date)
                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                        If dtsGet1.Tables(0).Rows(indice).Item(0) = data Then ' data in archivio significa che esiste il valore!
                            ' A base of zero means none has been taken yet, so the first stored
                            ' row becomes the base. A stored closing of 0 would leave the base
                            ' unset, and the next row would be taken instead.
                            If primovalore_perdifftotale = 0# Then ' il titolo e`esistito, ma forse non dall'inizio, percio` e`il 1 valore che prendo
                                primovalore_perdifftotale = dtsGet1.Tables(0).Rows(indice).Item(1)
                            Else
                                ' The change from the base in percent. Example: base 50 and
                                ' closing 55 give (55 / 50 - 1) * 100 = 10; a closing of 40 gives
                                ' -20.
                                lastvalore = ((dtsGet1.Tables(0).Rows(indice).Item(1) / primovalore_perdifftotale) - 1) * 100
                            End If
                            ' On the base day lastvalore is still 0, so the series starts at 0 on
                            ' its first stored day.
                            var1(I) = lastvalore
                            curr_vals = lastvalore
                            datelabel(I) = data
                            precedente_assente = True
                            If indice <> dtsGet1.Tables(0).Rows.Count Then
                                indice = indice + 1
                            End If

                        Else
                            ' The three gap modes work as in the VALORE loop, but on percentages.
                            ' NULLI writes 0 percent, which plots at the same height as the base
                            ' day.
                            If UCase(combo4.Text) = "NULLI" Then
                                var1(I) = 0#
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                var1(I) = curr_vals
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                If precedente_assente Then
                                    If indice Then
                                        indice = indice - 1
                                    End If
                                    conta_data = dtsGet1.Tables(0).Rows(indice).Item(0) 'data precedente esistente
                                    ' In this mode the gap starts from the last computed
                                    ' percentage instead of the previous row's closing.
                                    data_inizio_superiore = lastvalore
                                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                                        indice = indice + 1
                                    End If
                                    data_fine = dtsGet1.Tables(0).Rows(indice).Item(0) 'data seguente esistente
                                    ' The end value is the next row's closing turned into a
                                    ' percentage with the same base. Example: base 50, previous
                                    ' percentage 10, and a next closing of 60 three days later
                                    ' give an end of 20 and a step of (20 - 10) / 3 = 3.33, so the
                                    ' filled days get about 13.33 and 16.67.
                                    data_fine_superiore = ((dtsGet1.Tables(0).Rows(indice).Item(1) / primovalore_perdifftotale) - 1) * 100
                                    differenza = data_fine_superiore - data_inizio_superiore
                                    par1 = DateDiff("d", conta_data, data_fine)
                                    differenza = differenza / par1
                                    For I1 = 1 To par1 - 1
                                        ' lastvalore follows the filled days, so each written
                                        ' value is also the running percentage.
                                        lastvalore = data_inizio_superiore + (I1 * differenza)
                                        var1(I) = lastvalore
                                        datelabel(I) = data
                                        I = I + 1
                                        data = DateAdd("d", I, t_data1.Value.Date)
                                    Next
                                    I = I - 1
                                    ' Once the fill ends, lastvalore is set back to the gap's
                                    ' starting percentage. The next stored row, when a base is
                                    ' set, then recomputes it from its own closing.
                                    lastvalore = data_inizio_superiore
                                Else
                                    var1(I) = curr_vals
                                    datelabel(I) = data
                                End If
                            End If
                        End If
                    Else
                        ' Tail days copy curr_vals, the last percentage reached by a stored row.
                        ' Interpolated percentages do not update curr_vals.
                        var1(I) = curr_vals
                        datelabel(I) = data
                    End If
                    I = I + 1
                Loop
            End If
            ' The references are dropped so that the next enabled slot builds a fresh command,
            ' adapter and DataSet.
            dtsGet1 = Nothing
            dtaAdapt = Nothing
            cmmOpen1 = Nothing
        End If
        ' Slot 2 pass: the same query, cursor walk, gap rules and percentage base as slot 1,
        ' writing var2. Everything it uses except datelabel and conta_max is re-initialised below,
        ' so slot 1's cursor position and last value cannot reach this series.
        If PreferenzeGenerali.LineareTitolo2 Then ' traccia i linea il titolo 2
            ReDim var2(a)
            ' conta_max counts enabled slots in order. With slots 1 and 2 set it is 2 here; with
            ' slot 1 unset it is 1, and slot 2 becomes chart column 1.
            conta_max = conta_max + 1
            cmdsql = "SELECT Valori.Data, Valori.Chiusura, Valori.Differenza, Valori.RNTitolo FROM Valori "
            cmdsql = cmdsql & "WHERE Valori.RNTitolo=? AND "
            cmdsql = cmdsql & "Valori.Data>=? AND "
            cmdsql = cmdsql & "Valori.Data<=? "
            cmdsql = cmdsql & "ORDER BY Valori.Data "

            cmmOpen1 = New OleDb.OleDbCommand
            With cmmOpen1
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                ' Only the id differs from slot 1. The two date bounds are the same for every
                ' slot, so all series share one calendar axis and one datelabel array.
                .Parameters.Add("@RNTitolo", OleDb.OleDbType.Integer).Value = CInt(PreferenzeGenerali.LineareTitolo2)
                .Parameters.Add("@Data1", OleDb.OleDbType.Date).Value = t_data1.Value.Date
                .Parameters.Add("@Data2", OleDb.OleDbType.Date).Value = t_data2.Value.Date
            End With
            dtaAdapt = New OleDb.OleDbDataAdapter
            dtaAdapt.SelectCommand = cmmOpen1
            dtsGet1 = New DataSet
            dtaAdapt.Fill(dtsGet1)
            ' Exiting here also discards var1, even when slot 1 was filled. The message does not
            ' say which slot failed, only that an enabled slot has no rows between the dates.
            If dtsGet1.Tables(0).Rows.Count = 0 Then
                MsgBox("Titolo o Indice non trovato in Archivio !!!   Riselezionare nelle Impostazioni dei Grafici ...", MsgBoxStyle.Critical, PGLABEL)
                CursorOn()
                Exit Sub
            End If
            data = t_data1.Value.Date
            I = 0
            indice = 0
            If UCase(combo3.Text) = "VALORE" Then
                lastvalore = 0#
                curr_vals = 0#
                precedente_assente = False
                Do While I < a
                    data = DateAdd("d", I, t_data1.Value.Date)
                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                        ' A range that begins on a day with no row sends the first days to the gap
                        ' branches while curr_vals is still 0 and the flag is still False. Those
                        ' days therefore get 0 in every gap mode.
                        If dtsGet1.Tables(0).Rows(indice).Item(0) = data Then ' data in archivio significa che esiste il valore!
                            var2(I) = dtsGet1.Tables(0).Rows(indice).Item(1)
                            curr_vals = var2(I)
                            datelabel(I) = data
                            precedente_assente = True
                            If indice <> dtsGet1.Tables(0).Rows.Count Then
                                indice = indice + 1
                            End If


                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                var2(I) = 0#
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                var2(I) = curr_vals
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                ' An example with a falling closing: 100 on day 3 and 97 on day 6
                                ' give differenza -3, par1 3 and a step of -1. Days 4 and 5 become
                                ' 99 and 98, and day 6 is then matched as a stored row.
                                If precedente_assente Then
                                    If indice Then
                                        indice = indice - 1
                                    End If
                                    conta_data = dtsGet1.Tables(0).Rows(indice).Item(0) 'data precedente esistente
                                    data_inizio_superiore = dtsGet1.Tables(0).Rows(indice).Item(1)
                                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                                        indice = indice + 1
                                    End If
                                    data_fine = dtsGet1.Tables(0).Rows(indice).Item(0) 'data seguente esistente
                                    data_fine_superiore = dtsGet1.Tables(0).Rows(indice).Item(1)
                                    differenza = data_fine_superiore - data_inizio_superiore
                                    ' DateDiff counts calendar-day boundaries between the two
                                    ' stored dates, so every day without a row between them counts
                                    ' as a day to fill.
                                    par1 = DateDiff("d", conta_data, data_fine)
                                    differenza = differenza / par1
                                    For I1 = 1 To par1 - 1
                                        var2(I) = data_inizio_superiore + (I1 * differenza)
                                        datelabel(I) = data
                                        I = I + 1
                                        data = DateAdd("d", I, t_data1.Value.Date)
                                    Next
                                    I = I - 1
                                Else
                                    var2(I) = curr_vals
                                    datelabel(I) = data
                                End If
                            End If
                        End If
                    Else
                        ' When slot 2 runs out of rows earlier than another slot, its line goes
                        ' flat at its last closing here while the other keeps moving; the days are
                        ' still labelled.
                        var2(I) = curr_vals
                        datelabel(I) = data
                    End If
                    I = I + 1
                Loop
            ElseIf UCase(combo3.Text) = "DIFFERENZA % TOTALE" Then
                lastvalore = 0#
                curr_vals = 0#
                ' The base is reset for each slot, so every percentage series is measured against
                ' its own first stored closing. Two series whose first rows fall on the same day
                ' therefore both start from 0 and can be compared directly.
                primovalore_perdifftotale = 0#
                precedente_assente = False
                Do While I < a
                    data = DateAdd("d", I, t_data1.Value.Date)
                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                        If dtsGet1.Tables(0).Rows(indice).Item(0) = data Then ' data in archivio significa che esiste il valore!
                            If primovalore_perdifftotale = 0# Then ' il titolo e`esistito, ma forse non dall'inizio, percio` e`il 1 valore che prendo
                                primovalore_perdifftotale = dtsGet1.Tables(0).Rows(indice).Item(1)
                            Else
                                ' An example with a fall: base 80 and closing 60 give (60 / 80 -
                                ' 1) * 100 = -25; a closing back at 80 gives 0.
                                lastvalore = ((dtsGet1.Tables(0).Rows(indice).Item(1) / primovalore_perdifftotale) - 1) * 100
                            End If
                            var2(I) = lastvalore
                            curr_vals = lastvalore
                            datelabel(I) = data
                            precedente_assente = True
                            If indice <> dtsGet1.Tables(0).Rows.Count Then
                                indice = indice + 1
                            End If


                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                var2(I) = 0#
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                var2(I) = curr_vals
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                If precedente_assente Then
                                    If indice Then
                                        indice = indice - 1
                                    End If
                                    conta_data = dtsGet1.Tables(0).Rows(indice).Item(0) 'data precedente esistente
                                    ' When the gap directly follows the base day, lastvalore is
                                    ' still 0, so the filled days rise or fall from 0 percent.
                                    data_inizio_superiore = lastvalore
                                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                                        indice = indice + 1
                                    End If
                                    data_fine = dtsGet1.Tables(0).Rows(indice).Item(0) 'data seguente esistente
                                    data_fine_superiore = ((dtsGet1.Tables(0).Rows(indice).Item(1) / primovalore_perdifftotale) - 1) * 100
                                    differenza = data_fine_superiore - data_inizio_superiore
                                    par1 = DateDiff("d", conta_data, data_fine)
                                    differenza = differenza / par1
                                    For I1 = 1 To par1 - 1
                                        lastvalore = data_inizio_superiore + (I1 * differenza)
                                        var2(I) = lastvalore
                                        datelabel(I) = data
                                        I = I + 1
                                        data = DateAdd("d", I, t_data1.Value.Date)
                                    Next
                                    I = I - 1
                                    lastvalore = data_inizio_superiore
                                Else
                                    var2(I) = curr_vals
                                    datelabel(I) = data
                                End If
                            End If
                        End If
                    Else
                        var2(I) = curr_vals
                        datelabel(I) = data
                    End If
                    I = I + 1
                Loop
            End If
            ' Slot 2's command, adapter and DataSet are released before slot 3 reuses the same
            ' three variables.
            dtsGet1 = Nothing
            dtaAdapt = Nothing
            cmmOpen1 = Nothing
        End If
        ' Slot 3 pass into var3. Enabled slots become consecutive chart columns, so with only
        ' slots 1 and 3 set, this series becomes column 2.
        If PreferenzeGenerali.LineareTitolo3 Then ' traccia i linea il titolo 3
            ReDim var3(a)
            conta_max = conta_max + 1
            ' cmdsql is not declared in this method, so the SQL text is kept in a variable that
            ' outlives the call. Each block rebuilds the whole string before using it.
            cmdsql = "SELECT Valori.Data, Valori.Chiusura, Valori.Differenza, Valori.RNTitolo FROM Valori "
            cmdsql = cmdsql & "WHERE Valori.RNTitolo=? AND "
            cmdsql = cmdsql & "Valori.Data>=? AND "
            cmdsql = cmdsql & "Valori.Data<=? "
            cmdsql = cmdsql & "ORDER BY Valori.Data "

            cmmOpen1 = New OleDb.OleDbCommand
            With cmmOpen1
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                ' CInt turns the slot value into the Integer id bound to the first ? marker. The
                ' query text itself never contains the id or the dates.
                .Parameters.Add("@RNTitolo", OleDb.OleDbType.Integer).Value = CInt(PreferenzeGenerali.LineareTitolo3)
                .Parameters.Add("@Data1", OleDb.OleDbType.Date).Value = t_data1.Value.Date
                .Parameters.Add("@Data2", OleDb.OleDbType.Date).Value = t_data2.Value.Date
            End With
            dtaAdapt = New OleDb.OleDbDataAdapter
            dtaAdapt.SelectCommand = cmmOpen1
            dtsGet1 = New DataSet
            dtaAdapt.Fill(dtsGet1)
            ' Rows.Count is zero both for an id with no rows at all and for one whose rows all lie
            ' outside t_data1 to t_data2. Both cases end the method.
            If dtsGet1.Tables(0).Rows.Count = 0 Then
                MsgBox("Titolo o Indice non trovato in Archivio !!!   Riselezionare nelle Impostazioni dei Grafici ...", MsgBoxStyle.Critical, PGLABEL)
                CursorOn()
                Exit Sub
            End If
            data = t_data1.Value.Date
            I = 0
            indice = 0
            If UCase(combo3.Text) = "VALORE" Then
                lastvalore = 0#
                curr_vals = 0#
                precedente_assente = False
                Do While I < a
                    data = DateAdd("d", I, t_data1.Value.Date)
                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                        ' No fetched row can be dated before day 0, because the query's lower
                        ' bound is the same midnight value as t_data1.Value.Date. The cursor never
                        ' has to skip early rows.
                        If dtsGet1.Tables(0).Rows(indice).Item(0) = data Then ' data in archivio significa che esiste il valore!
                            var3(I) = dtsGet1.Tables(0).Rows(indice).Item(1)
                            curr_vals = var3(I)
                            datelabel(I) = data
                            precedente_assente = True
                            If indice <> dtsGet1.Tables(0).Rows.Count Then
                                indice = indice + 1
                            End If


                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                var3(I) = 0#
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                var3(I) = curr_vals
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                ' An example of a one-day gap: rows on the 5th (20) and the 7th
                                ' (22) give par1 2 and a step of 1, so the For loop runs once and
                                ' the 6th gets 21.
                                If precedente_assente Then
                                    If indice Then
                                        indice = indice - 1
                                    End If
                                    conta_data = dtsGet1.Tables(0).Rows(indice).Item(0) 'data precedente esistente
                                    data_inizio_superiore = dtsGet1.Tables(0).Rows(indice).Item(1)
                                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                                        indice = indice + 1
                                    End If
                                    data_fine = dtsGet1.Tables(0).Rows(indice).Item(0) 'data seguente esistente
                                    data_fine_superiore = dtsGet1.Tables(0).Rows(indice).Item(1)
                                    differenza = data_fine_superiore - data_inizio_superiore
                                    par1 = DateDiff("d", conta_data, data_fine)
                                    differenza = differenza / par1
                                    For I1 = 1 To par1 - 1
                                        var3(I) = data_inizio_superiore + (I1 * differenza)
                                        datelabel(I) = data
                                        I = I + 1
                                        data = DateAdd("d", I, t_data1.Value.Date)
                                    Next
                                    I = I - 1
                                Else
                                    var3(I) = curr_vals
                                    datelabel(I) = data
                                End If
                            End If
                        End If
                    Else
                        var3(I) = curr_vals
                        datelabel(I) = data
                    End If
                    I = I + 1
                Loop
            ElseIf UCase(combo3.Text) = "DIFFERENZA % TOTALE" Then
                lastvalore = 0#
                curr_vals = 0#
                primovalore_perdifftotale = 0#
                precedente_assente = False
                Do While I < a
                    data = DateAdd("d", I, t_data1.Value.Date)
                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                        If dtsGet1.Tables(0).Rows(indice).Item(0) = data Then ' data in archivio significa che esiste il valore!
                            If primovalore_perdifftotale = 0# Then ' il titolo e`esistito, ma forse non dall'inizio, percio` e`il 1 valore che prendo
                                primovalore_perdifftotale = dtsGet1.Tables(0).Rows(indice).Item(1)
                            Else
                                ' Each percentage is computed from the raw closing and the base,
                                ' not from the previous day's percentage, so rounding in one
                                ' Single value does not build up across days.
                                lastvalore = ((dtsGet1.Tables(0).Rows(indice).Item(1) / primovalore_perdifftotale) - 1) * 100
                            End If
                            var3(I) = lastvalore
                            curr_vals = lastvalore
                            datelabel(I) = data
                            precedente_assente = True
                            If indice <> dtsGet1.Tables(0).Rows.Count Then
                                indice = indice + 1
                            End If

                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                var3(I) = 0#
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                ' LINEARI in this mode holds the last percentage. Base 50 and a
                                ' last stored closing of 55 give a flat 10 across the gap.
                                var3(I) = curr_vals
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                If precedente_assente Then
                                    If indice Then
                                        indice = indice - 1
                                    End If
                                    conta_data = dtsGet1.Tables(0).Rows(indice).Item(0) 'data precedente esistente
                                    data_inizio_superiore = lastvalore
                                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                                        indice = indice + 1
                                    End If
                                    data_fine = dtsGet1.Tables(0).Rows(indice).Item(0) 'data seguente esistente
                                    ' The end of a percentage gap. Example: base 40, a gap
                                    ' starting at 0 right after the base day, and a next closing
                                    ' of 44 two days later give an end of 10 and a step of 5, so
                                    ' the one filled day gets 5.
                                    data_fine_superiore = ((dtsGet1.Tables(0).Rows(indice).Item(1) / primovalore_perdifftotale) - 1) * 100
                                    differenza = data_fine_superiore - data_inizio_superiore
                                    par1 = DateDiff("d", conta_data, data_fine)
                                    differenza = differenza / par1
                                    For I1 = 1 To par1 - 1
                                        lastvalore = data_inizio_superiore + (I1 * differenza)
                                        var3(I) = lastvalore
                                        datelabel(I) = data
                                        I = I + 1
                                        data = DateAdd("d", I, t_data1.Value.Date)
                                    Next
                                    I = I - 1
                                    lastvalore = data_inizio_superiore
                                Else
                                    var3(I) = curr_vals
                                    datelabel(I) = data
                                End If
                            End If
                        End If
                    Else
                        ' Tail days take curr_vals, the percentage of the last stored row. The
                        ' interpolation branch never changes curr_vals.
                        var3(I) = curr_vals
                        datelabel(I) = data
                    End If
                    I = I + 1
                Loop
            End If
            ' Slot 3's query objects are released. No Close call appears in this method; an open
            ' connection is left as it is.
            dtsGet1 = Nothing
            dtaAdapt = Nothing
            cmmOpen1 = Nothing
        End If
        ' Slot 4 pass into var4, with the same rules as the earlier slots. With only slots 2 and 4
        ' set, this series is column 2 and conta_max ends at 2.
        If PreferenzeGenerali.LineareTitolo4 Then ' traccia i linea il titolo 4
            ReDim var4(a)
            conta_max = conta_max + 1
            cmdsql = "SELECT Valori.Data, Valori.Chiusura, Valori.Differenza, Valori.RNTitolo FROM Valori "
            cmdsql = cmdsql & "WHERE Valori.RNTitolo=? AND "
            cmdsql = cmdsql & "Valori.Data>=? AND "
            cmdsql = cmdsql & "Valori.Data<=? "
            cmdsql = cmdsql & "ORDER BY Valori.Data "

            cmmOpen1 = New OleDb.OleDbCommand
            With cmmOpen1
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                ' Each block builds its own command and adds the three parameters afresh; no
                ' command object is carried over between slots.
                .Parameters.Add("@RNTitolo", OleDb.OleDbType.Integer).Value = CInt(PreferenzeGenerali.LineareTitolo4)
                .Parameters.Add("@Data1", OleDb.OleDbType.Date).Value = t_data1.Value.Date
                .Parameters.Add("@Data2", OleDb.OleDbType.Date).Value = t_data2.Value.Date
            End With
            dtaAdapt = New OleDb.OleDbDataAdapter
            dtaAdapt.SelectCommand = cmmOpen1
            dtsGet1 = New DataSet
            dtaAdapt.Fill(dtsGet1)
            ' With zero rows, indice would equal Rows.Count from the start, and every day would
            ' take the tail branch with 0. The check stops the method instead of drawing such a
            ' flat series.
            If dtsGet1.Tables(0).Rows.Count = 0 Then
                MsgBox("Titolo o Indice non trovato in Archivio !!!   Riselezionare nelle Impostazioni dei Grafici ...", MsgBoxStyle.Critical, PGLABEL)
                CursorOn()
                Exit Sub
            End If
            data = t_data1.Value.Date
            I = 0
            indice = 0
            If UCase(combo3.Text) = "VALORE" Then
                lastvalore = 0#
                curr_vals = 0#
                precedente_assente = False
                Do While I < a
                    data = DateAdd("d", I, t_data1.Value.Date)
                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                        If dtsGet1.Tables(0).Rows(indice).Item(0) = data Then ' data in archivio significa che esiste il valore!
                            var4(I) = dtsGet1.Tables(0).Rows(indice).Item(1)
                            curr_vals = var4(I)
                            datelabel(I) = data
                            precedente_assente = True
                            If indice <> dtsGet1.Tables(0).Rows.Count Then
                                indice = indice + 1
                            End If


                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                var4(I) = 0#
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                var4(I) = curr_vals
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                If precedente_assente Then
                                    ' The flag is never cleared during the walk, so once the first
                                    ' row has been seen, every later gap of this slot interpolates
                                    ' from its previous row.
                                    If indice Then
                                        indice = indice - 1
                                    End If
                                    conta_data = dtsGet1.Tables(0).Rows(indice).Item(0) 'data precedente esistente
                                    data_inizio_superiore = dtsGet1.Tables(0).Rows(indice).Item(1)
                                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                                        indice = indice + 1
                                    End If
                                    data_fine = dtsGet1.Tables(0).Rows(indice).Item(0) 'data seguente esistente
                                    data_fine_superiore = dtsGet1.Tables(0).Rows(indice).Item(1)
                                    differenza = data_fine_superiore - data_inizio_superiore
                                    ' An example of a longer gap: 40 on the 1st and 46 on the 5th
                                    ' give par1 4 and a step of 1.5, so the 2nd to the 4th become
                                    ' 41.5, 43 and 44.5.
                                    par1 = DateDiff("d", conta_data, data_fine)
                                    differenza = differenza / par1
                                    For I1 = 1 To par1 - 1
                                        var4(I) = data_inizio_superiore + (I1 * differenza)
                                        datelabel(I) = data
                                        I = I + 1
                                        data = DateAdd("d", I, t_data1.Value.Date)
                                    Next
                                    ' Without this step back, the loop's own increment would move
                                    ' past the next stored row's day. The cursor would then sit on
                                    ' a row dated before the current day, and the days that follow
                                    ' would never match.
                                    I = I - 1
                                Else
                                    var4(I) = curr_vals
                                    datelabel(I) = data
                                End If
                            End If
                        End If
                    Else
                        var4(I) = curr_vals
                        datelabel(I) = data
                    End If
                    I = I + 1
                Loop
            ElseIf UCase(combo3.Text) = "DIFFERENZA % TOTALE" Then
                lastvalore = 0#
                curr_vals = 0#
                ' Percentage mode for slot 4 uses its own base. The first stored closing in var4
                ' plots at 0, even if other series are far from their bases on that day.
                primovalore_perdifftotale = 0#
                precedente_assente = False
                Do While I < a
                    data = DateAdd("d", I, t_data1.Value.Date)
                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                        If dtsGet1.Tables(0).Rows(indice).Item(0) = data Then ' data in archivio significa che esiste il valore!
                            If primovalore_perdifftotale = 0# Then ' il titolo e`esistito, ma forse non dall'inizio, percio` e`il 1 valore che prendo
                                primovalore_perdifftotale = dtsGet1.Tables(0).Rows(indice).Item(1)
                            Else
                                lastvalore = ((dtsGet1.Tables(0).Rows(indice).Item(1) / primovalore_perdifftotale) - 1) * 100
                            End If
                            var4(I) = lastvalore
                            curr_vals = lastvalore
                            datelabel(I) = data
                            precedente_assente = True
                            If indice <> dtsGet1.Tables(0).Rows.Count Then
                                indice = indice + 1
                            End If


                        Else
                            ' NULLI in this mode writes 0 percent, which on the plot sits at the
                            ' base day's height rather than dropping to a zero closing.
                            If UCase(combo4.Text) = "NULLI" Then
                                var4(I) = 0#
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                var4(I) = curr_vals
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                If precedente_assente Then
                                    If indice Then
                                        indice = indice - 1
                                    End If
                                    conta_data = dtsGet1.Tables(0).Rows(indice).Item(0) 'data precedente esistente
                                    data_inizio_superiore = lastvalore
                                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                                        indice = indice + 1
                                    End If
                                    data_fine = dtsGet1.Tables(0).Rows(indice).Item(0) 'data seguente esistente
                                    ' The end percentage is computed from the next row's raw
                                    ' closing because that row has not been reached yet. It is
                                    ' computed again, with the same result, when the loop reaches
                                    ' its day.
                                    data_fine_superiore = ((dtsGet1.Tables(0).Rows(indice).Item(1) / primovalore_perdifftotale) - 1) * 100
                                    differenza = data_fine_superiore - data_inizio_superiore
                                    par1 = DateDiff("d", conta_data, data_fine)
                                    differenza = differenza / par1
                                    For I1 = 1 To par1 - 1
                                        lastvalore = data_inizio_superiore + (I1 * differenza)
                                        var4(I) = lastvalore
                                        datelabel(I) = data
                                        I = I + 1
                                        data = DateAdd("d", I, t_data1.Value.Date)
                                    Next
                                    I = I - 1
                                    ' After the gap, lastvalore returns to the starting
                                    ' percentage. When the loop reaches the next stored row with a
                                    ' base set, that row recomputes it from its own closing.
                                    lastvalore = data_inizio_superiore
                                Else
                                    var4(I) = curr_vals
                                    datelabel(I) = data
                                End If
                            End If
                        End If
                    Else
                        var4(I) = curr_vals
                        datelabel(I) = data
                    End If
                    I = I + 1
                Loop
            End If
            dtsGet1 = Nothing
            dtaAdapt = Nothing
            cmmOpen1 = Nothing
        End If
        ' Slot 5 pass into var5. The structure matches slot 1 line for line; only the array and
        ' the preference slot change.
        If PreferenzeGenerali.LineareTitolo5 Then ' traccia i linea il titolo 5
            ReDim var5(a)
            conta_max = conta_max + 1
            cmdsql = "SELECT Valori.Data, Valori.Chiusura, Valori.Differenza, Valori.RNTitolo FROM Valori "
            cmdsql = cmdsql & "WHERE Valori.RNTitolo=? AND "
            cmdsql = cmdsql & "Valori.Data>=? AND "
            cmdsql = cmdsql & "Valori.Data<=? "
            cmdsql = cmdsql & "ORDER BY Valori.Data "

            cmmOpen1 = New OleDb.OleDbCommand
            With cmmOpen1
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                ' LineareTitolo5 is read twice, as the enable test above and as the id here, so
                ' changing the stored id also changes which series this slot draws.
                .Parameters.Add("@RNTitolo", OleDb.OleDbType.Integer).Value = CInt(PreferenzeGenerali.LineareTitolo5)
                .Parameters.Add("@Data1", OleDb.OleDbType.Date).Value = t_data1.Value.Date
                .Parameters.Add("@Data2", OleDb.OleDbType.Date).Value = t_data2.Value.Date
            End With
            dtaAdapt = New OleDb.OleDbDataAdapter
            dtaAdapt.SelectCommand = cmmOpen1
            dtsGet1 = New DataSet
            dtaAdapt.Fill(dtsGet1)
            ' All twelve slots use the same generic message, so the user is not told which slot
            ' has no rows.
            If dtsGet1.Tables(0).Rows.Count = 0 Then
                MsgBox("Titolo o Indice non trovato in Archivio !!!   Riselezionare nelle Impostazioni dei Grafici ...", MsgBoxStyle.Critical, PGLABEL)
                CursorOn()
                Exit Sub
            End If
            data = t_data1.Value.Date
            I = 0
            indice = 0
            If UCase(combo3.Text) = "VALORE" Then
                lastvalore = 0#
                curr_vals = 0#
                precedente_assente = False
                ' Days are visited in ascending order from t_data1, the same order in which the
                ' query sorts the rows. That is what lets one forward-only cursor serve the whole
                ' walk.
                Do While I < a
                    data = DateAdd("d", I, t_data1.Value.Date)
                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                        ' The comparison is an exact equality of date values. The row matches only
                        ' when its stored date equals this calendar day at midnight, which is the
                        ' form of both the query bounds and data.
                        If dtsGet1.Tables(0).Rows(indice).Item(0) = data Then ' data in archivio significa che esiste il valore!
                            var5(I) = dtsGet1.Tables(0).Rows(indice).Item(1)
                            curr_vals = var5(I)
                            datelabel(I) = data
                            precedente_assente = True
                            If indice <> dtsGet1.Tables(0).Rows.Count Then
                                indice = indice + 1
                            End If


                        Else
                            ' An example of NULLI: 10 on the 1st and 12 on the 3rd give 10, 0, 12,
                            ' so the line drops to zero on every missing day.
                            If UCase(combo4.Text) = "NULLI" Then
                                var5(I) = 0#
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                var5(I) = curr_vals
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                ' If the range starts with missing days, the flag is still False
                                ' and those days take the carry branch below, giving 0 until the
                                ' first stored row.
                                If precedente_assente Then
                                    If indice Then
                                        indice = indice - 1
                                    End If
                                    conta_data = dtsGet1.Tables(0).Rows(indice).Item(0) 'data precedente esistente
                                    data_inizio_superiore = dtsGet1.Tables(0).Rows(indice).Item(1)
                                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                                        indice = indice + 1
                                    End If
                                    data_fine = dtsGet1.Tables(0).Rows(indice).Item(0) 'data seguente esistente
                                    data_fine_superiore = dtsGet1.Tables(0).Rows(indice).Item(1)
                                    differenza = data_fine_superiore - data_inizio_superiore
                                    par1 = DateDiff("d", conta_data, data_fine)
                                    differenza = differenza / par1
                                    ' Each filled day also gets its date label, so the chart's
                                    ' labels cover interpolated days exactly as they cover stored
                                    ' ones.
                                    For I1 = 1 To par1 - 1
                                        var5(I) = data_inizio_superiore + (I1 * differenza)
                                        datelabel(I) = data
                                        I = I + 1
                                        data = DateAdd("d", I, t_data1.Value.Date)
                                    Next
                                    I = I - 1
                                Else
                                    var5(I) = curr_vals
                                    datelabel(I) = data
                                End If
                            End If
                        End If
                    Else
                        ' A tail example: with the range ending on the 10th and the last row on
                        ' the 8th, the 9th and 10th copy the 8th's closing.
                        var5(I) = curr_vals
                        datelabel(I) = data
                    End If
                    I = I + 1
                Loop
            ElseIf UCase(combo3.Text) = "DIFFERENZA % TOTALE" Then
                lastvalore = 0#
                curr_vals = 0#
                primovalore_perdifftotale = 0#
                precedente_assente = False
                Do While I < a
                    data = DateAdd("d", I, t_data1.Value.Date)
                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                        If dtsGet1.Tables(0).Rows(indice).Item(0) = data Then ' data in archivio significa che esiste il valore!
                            ' Only the first stored row of the range sets the base; later rows
                            ' never change it. The base for var5 is therefore fixed for the whole
                            ' walk unless that first closing is 0.
                            If primovalore_perdifftotale = 0# Then ' il titolo e`esistito, ma forse non dall'inizio, percio` e`il 1 valore che prendo
                                primovalore_perdifftotale = dtsGet1.Tables(0).Rows(indice).Item(1)
                            Else
                                ' A closing equal to the base gives 0, double the base gives 100,
                                ' and half the base gives -50.
                                lastvalore = ((dtsGet1.Tables(0).Rows(indice).Item(1) / primovalore_perdifftotale) - 1) * 100
                            End If
                            var5(I) = lastvalore
                            curr_vals = lastvalore
                            datelabel(I) = data
                            precedente_assente = True
                            If indice <> dtsGet1.Tables(0).Rows.Count Then
                                indice = indice + 1
                            End If


                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                var5(I) = 0#
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                var5(I) = curr_vals
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                If precedente_assente Then
                                    If indice Then
                                        indice = indice - 1
                                    End If
                                    conta_data = dtsGet1.Tables(0).Rows(indice).Item(0) 'data precedente esistente
                                    ' lastvalore is here the percentage of the stored row just
                                    ' before the gap, because the previous interpolation, if any,
                                    ' reset it to its own starting value and the row after that
                                    ' recomputed it.
                                    data_inizio_superiore = lastvalore
                                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                                        indice = indice + 1
                                    End If
                                    data_fine = dtsGet1.Tables(0).Rows(indice).Item(0) 'data seguente esistente
                                    data_fine_superiore = ((dtsGet1.Tables(0).Rows(indice).Item(1) / primovalore_perdifftotale) - 1) * 100
                                    differenza = data_fine_superiore - data_inizio_superiore
                                    par1 = DateDiff("d", conta_data, data_fine)
                                    differenza = differenza / par1
                                    For I1 = 1 To par1 - 1
                                        lastvalore = data_inizio_superiore + (I1 * differenza)
                                        var5(I) = lastvalore
                                        datelabel(I) = data
                                        I = I + 1
                                        data = DateAdd("d", I, t_data1.Value.Date)
                                    Next
                                    I = I - 1
                                    lastvalore = data_inizio_superiore
                                Else
                                    var5(I) = curr_vals
                                    datelabel(I) = data
                                End If
                            End If
                        End If
                    Else
                        var5(I) = curr_vals
                        datelabel(I) = data
                    End If
                    I = I + 1
                Loop
            End If
            dtsGet1 = Nothing
            dtaAdapt = Nothing
            cmmOpen1 = Nothing
        End If
        ' Slot 6 pass into var6. If any later enabled slot has no rows, the work done here is
        ' lost, because the chart is filled only after the last slot.
        If PreferenzeGenerali.LineareTitolo6 Then ' traccia i linea il titolo 6
            ReDim var6(a)
            conta_max = conta_max + 1
            cmdsql = "SELECT Valori.Data, Valori.Chiusura, Valori.Differenza, Valori.RNTitolo FROM Valori "
            cmdsql = cmdsql & "WHERE Valori.RNTitolo=? AND "
            cmdsql = cmdsql & "Valori.Data>=? AND "
            cmdsql = cmdsql & "Valori.Data<=? "
            cmdsql = cmdsql & "ORDER BY Valori.Data "

            cmmOpen1 = New OleDb.OleDbCommand
            With cmmOpen1
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                ' The parameter types are fixed as Integer and Date, so the provider receives
                ' typed values rather than text.
                .Parameters.Add("@RNTitolo", OleDb.OleDbType.Integer).Value = CInt(PreferenzeGenerali.LineareTitolo6)
                .Parameters.Add("@Data1", OleDb.OleDbType.Date).Value = t_data1.Value.Date
                .Parameters.Add("@Data2", OleDb.OleDbType.Date).Value = t_data2.Value.Date
            End With
            dtaAdapt = New OleDb.OleDbDataAdapter
            dtaAdapt.SelectCommand = cmmOpen1
            dtsGet1 = New DataSet
            dtaAdapt.Fill(dtsGet1)
            If dtsGet1.Tables(0).Rows.Count = 0 Then
                MsgBox("Titolo o Indice non trovato in Archivio !!!   Riselezionare nelle Impostazioni dei Grafici ...", MsgBoxStyle.Critical, PGLABEL)
                CursorOn()
                Exit Sub
            End If
            data = t_data1.Value.Date
            I = 0
            indice = 0
            If UCase(combo3.Text) = "VALORE" Then
                lastvalore = 0#
                curr_vals = 0#
                precedente_assente = False
                ' The loop bound a is the inclusive day count, so the last pass handles t_data2's
                ' own day.
                Do While I < a
                    data = DateAdd("d", I, t_data1.Value.Date)
                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                        ' When a row matches, the cursor moves to the next row straight away, so
                        ' each stored row is consumed at most once.
                        If dtsGet1.Tables(0).Rows(indice).Item(0) = data Then ' data in archivio significa che esiste il valore!
                            var6(I) = dtsGet1.Tables(0).Rows(indice).Item(1)
                            curr_vals = var6(I)
                            datelabel(I) = data
                            precedente_assente = True
                            If indice <> dtsGet1.Tables(0).Rows.Count Then
                                indice = indice + 1
                            End If


                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                var6(I) = 0#
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                var6(I) = curr_vals
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                ' Interpolation here reads Rows(indice - 1) and Rows(indice), the
                                ' two rows on either side of the current day, without moving the
                                ' cursor overall.
                                If precedente_assente Then
                                    If indice Then
                                        indice = indice - 1
                                    End If
                                    conta_data = dtsGet1.Tables(0).Rows(indice).Item(0) 'data precedente esistente
                                    data_inizio_superiore = dtsGet1.Tables(0).Rows(indice).Item(1)
                                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                                        indice = indice + 1
                                    End If
                                    data_fine = dtsGet1.Tables(0).Rows(indice).Item(0) 'data seguente esistente
                                    data_fine_superiore = dtsGet1.Tables(0).Rows(indice).Item(1)
                                    differenza = data_fine_superiore - data_inizio_superiore
                                    par1 = DateDiff("d", conta_data, data_fine)
                                    ' Dividing by par1 spreads the whole difference over the days
                                    ' from one stored row to the next, so one step past the last
                                    ' filled day would land exactly on the next closing.
                                    differenza = differenza / par1
                                    For I1 = 1 To par1 - 1
                                        var6(I) = data_inizio_superiore + (I1 * differenza)
                                        datelabel(I) = data
                                        I = I + 1
                                        data = DateAdd("d", I, t_data1.Value.Date)
                                    Next
                                    I = I - 1
                                Else
                                    var6(I) = curr_vals
                                    datelabel(I) = data
                                End If
                            End If
                        End If
                    Else
                        var6(I) = curr_vals
                        datelabel(I) = data
                    End If
                    I = I + 1
                Loop
            ElseIf UCase(combo3.Text) = "DIFFERENZA % TOTALE" Then
                lastvalore = 0#
                curr_vals = 0#
                primovalore_perdifftotale = 0#
                precedente_assente = False
                Do While I < a
                    data = DateAdd("d", I, t_data1.Value.Date)
                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                        If dtsGet1.Tables(0).Rows(indice).Item(0) = data Then ' data in archivio significa che esiste il valore!
                            ' If t_data1 falls before the first stored day, the base is the first
                            ' stored closing inside the range, since the query returns nothing
                            ' from before t_data1.
                            If primovalore_perdifftotale = 0# Then ' il titolo e`esistito, ma forse non dall'inizio, percio` e`il 1 valore che prendo
                                primovalore_perdifftotale = dtsGet1.Tables(0).Rows(indice).Item(1)
                            Else
                                ' Example: base 125 and closing 150 give (1.2 - 1) * 100 = 20.
                                lastvalore = ((dtsGet1.Tables(0).Rows(indice).Item(1) / primovalore_perdifftotale) - 1) * 100
                            End If
                            var6(I) = lastvalore
                            curr_vals = lastvalore
                            datelabel(I) = data
                            precedente_assente = True
                            If indice <> dtsGet1.Tables(0).Rows.Count Then
                                indice = indice + 1
                            End If


                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                var6(I) = 0#
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                var6(I) = curr_vals
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                ' In percentage mode, interpolation also requires a previous
                                ' stored row. A gap right after the base day interpolates from 0.
                                If precedente_assente Then
                                    If indice Then
                                        indice = indice - 1
                                    End If
                                    conta_data = dtsGet1.Tables(0).Rows(indice).Item(0) 'data precedente esistente
                                    data_inizio_superiore = lastvalore
                                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                                        indice = indice + 1
                                    End If
                                    data_fine = dtsGet1.Tables(0).Rows(indice).Item(0) 'data seguente esistente
                                    ' Both ends are percentages against the same base, so the
                                    ' filled values lie on the straight line between the two
                                    ' stored days' percentages.
                                    data_fine_superiore = ((dtsGet1.Tables(0).Rows(indice).Item(1) / primovalore_perdifftotale) - 1) * 100
                                    differenza = data_fine_superiore - data_inizio_superiore
                                    par1 = DateDiff("d", conta_data, data_fine)
                                    differenza = differenza / par1
                                    For I1 = 1 To par1 - 1
                                        lastvalore = data_inizio_superiore + (I1 * differenza)
                                        var6(I) = lastvalore
                                        datelabel(I) = data
                                        I = I + 1
                                        data = DateAdd("d", I, t_data1.Value.Date)
                                    Next
                                    I = I - 1
                                    lastvalore = data_inizio_superiore
                                Else
                                    var6(I) = curr_vals
                                    datelabel(I) = data
                                End If
                            End If
                        End If
                    Else
                        var6(I) = curr_vals
                        datelabel(I) = data
                    End If
                    I = I + 1
                Loop
            End If
            dtsGet1 = Nothing
            dtaAdapt = Nothing
            cmmOpen1 = Nothing
        End If
        ' Slot 7 pass into var7, following the same walk as slot 1.
        If PreferenzeGenerali.LineareTitolo7 Then ' traccia i linea il titolo 7
            ReDim var7(a)
            conta_max = conta_max + 1
            cmdsql = "SELECT Valori.Data, Valori.Chiusura, Valori.Differenza, Valori.RNTitolo FROM Valori "
            cmdsql = cmdsql & "WHERE Valori.RNTitolo=? AND "
            cmdsql = cmdsql & "Valori.Data>=? AND "
            cmdsql = cmdsql & "Valori.Data<=? "
            cmdsql = cmdsql & "ORDER BY Valori.Data "

            cmmOpen1 = New OleDb.OleDbCommand
            With cmmOpen1
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .Parameters.Add("@RNTitolo", OleDb.OleDbType.Integer).Value = CInt(PreferenzeGenerali.LineareTitolo7)
                .Parameters.Add("@Data1", OleDb.OleDbType.Date).Value = t_data1.Value.Date
                .Parameters.Add("@Data2", OleDb.OleDbType.Date).Value = t_data2.Value.Date
            End With
            dtaAdapt = New OleDb.OleDbDataAdapter
            dtaAdapt.SelectCommand = cmmOpen1
            dtsGet1 = New DataSet
            dtaAdapt.Fill(dtsGet1)
            If dtsGet1.Tables(0).Rows.Count = 0 Then
                MsgBox("Titolo o Indice non trovato in Archivio !!!   Riselezionare nelle Impostazioni dei Grafici ...", MsgBoxStyle.Critical, PGLABEL)
                CursorOn()
                Exit Sub
            End If
            data = t_data1.Value.Date
            I = 0
            indice = 0
            If UCase(combo3.Text) = "VALORE" Then
                lastvalore = 0#
                curr_vals = 0#
                precedente_assente = False
                ' An example walk for a = 5 with rows on days 0, 1 and 4 in LINEARI mode: days 0
                ' and 1 take their rows, days 2 and 3 copy day 1, day 4 takes its row, and indice
                ' then reaches the row count.
                Do While I < a
                    data = DateAdd("d", I, t_data1.Value.Date)
                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                        If dtsGet1.Tables(0).Rows(indice).Item(0) = data Then ' data in archivio significa che esiste il valore!
                            var7(I) = dtsGet1.Tables(0).Rows(indice).Item(1)
                            curr_vals = var7(I)
                            datelabel(I) = data
                            precedente_assente = True
                            If indice <> dtsGet1.Tables(0).Rows.Count Then
                                indice = indice + 1
                            End If


                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                var7(I) = 0#
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                var7(I) = curr_vals
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                ' An INTERPOLATI example with the same rows and closings 30, 32
                                ' and 38. At day 2 the previous row is day 1 (32) and the next is
                                ' day 4 (38), giving par1 3 and a step of 2, so days 2 and 3
                                ' become 34 and 36.
                                If precedente_assente Then
                                    If indice Then
                                        indice = indice - 1
                                    End If
                                    conta_data = dtsGet1.Tables(0).Rows(indice).Item(0) 'data precedente esistente
                                    data_inizio_superiore = dtsGet1.Tables(0).Rows(indice).Item(1)
                                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                                        indice = indice + 1
                                    End If
                                    data_fine = dtsGet1.Tables(0).Rows(indice).Item(0) 'data seguente esistente
                                    data_fine_superiore = dtsGet1.Tables(0).Rows(indice).Item(1)
                                    differenza = data_fine_superiore - data_inizio_superiore
                                    par1 = DateDiff("d", conta_data, data_fine)
                                    differenza = differenza / par1
                                    For I1 = 1 To par1 - 1
                                        var7(I) = data_inizio_superiore + (I1 * differenza)
                                        datelabel(I) = data
                                        I = I + 1
                                        data = DateAdd("d", I, t_data1.Value.Date)
                                    Next
                                    I = I - 1
                                Else
                                    var7(I) = curr_vals
                                    datelabel(I) = data
                                End If
                            End If
                        End If
                    Else
                        var7(I) = curr_vals
                        datelabel(I) = data
                    End If
                    I = I + 1
                Loop
            ElseIf UCase(combo3.Text) = "DIFFERENZA % TOTALE" Then
                lastvalore = 0#
                curr_vals = 0#
                primovalore_perdifftotale = 0#
                precedente_assente = False
                Do While I < a
                    data = DateAdd("d", I, t_data1.Value.Date)
                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                        If dtsGet1.Tables(0).Rows(indice).Item(0) = data Then ' data in archivio significa che esiste il valore!
                            If primovalore_perdifftotale = 0# Then ' il titolo e`esistito, ma forse non dall'inizio, percio` e`il 1 valore che prendo
                                primovalore_perdifftotale = dtsGet1.Tables(0).Rows(indice).Item(1)
                            Else
                                ' Dividing by the base uses late-bound arithmetic on the cell
                                ' value under Option Strict Off, and the result is stored in the
                                ' Single lastvalore.
                                lastvalore = ((dtsGet1.Tables(0).Rows(indice).Item(1) / primovalore_perdifftotale) - 1) * 100
                            End If
                            var7(I) = lastvalore
                            curr_vals = lastvalore
                            datelabel(I) = data
                            precedente_assente = True
                            If indice <> dtsGet1.Tables(0).Rows.Count Then
                                indice = indice + 1
                            End If


                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                var7(I) = 0#
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                ' LINEARI repeats curr_vals, which in this mode holds the last
                                ' stored percentage, not the last closing.
                                var7(I) = curr_vals
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                If precedente_assente Then
                                    If indice Then
                                        indice = indice - 1
                                    End If
                                    conta_data = dtsGet1.Tables(0).Rows(indice).Item(0) 'data precedente esistente
                                    data_inizio_superiore = lastvalore
                                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                                        indice = indice + 1
                                    End If
                                    data_fine = dtsGet1.Tables(0).Rows(indice).Item(0) 'data seguente esistente
                                    ' The end percentage uses the same formula as a matched row,
                                    ' so the interpolated line meets the value the next row will
                                    ' get.
                                    data_fine_superiore = ((dtsGet1.Tables(0).Rows(indice).Item(1) / primovalore_perdifftotale) - 1) * 100
                                    differenza = data_fine_superiore - data_inizio_superiore
                                    par1 = DateDiff("d", conta_data, data_fine)
                                    differenza = differenza / par1
                                    For I1 = 1 To par1 - 1
                                        lastvalore = data_inizio_superiore + (I1 * differenza)
                                        var7(I) = lastvalore
                                        datelabel(I) = data
                                        I = I + 1
                                        data = DateAdd("d", I, t_data1.Value.Date)
                                    Next
                                    I = I - 1
                                    lastvalore = data_inizio_superiore
                                Else
                                    var7(I) = curr_vals
                                    datelabel(I) = data
                                End If
                            End If
                        End If
                    Else
                        var7(I) = curr_vals
                        datelabel(I) = data
                    End If
                    I = I + 1
                Loop
            End If
            dtsGet1 = Nothing
            dtaAdapt = Nothing
            cmmOpen1 = Nothing
        End If
        ' Slot 8 pass into var8. The preference slot number and the chart column number differ
        ' whenever a lower slot is disabled.
        If PreferenzeGenerali.LineareTitolo8 Then ' traccia i linea il titolo 8
            ReDim var8(a)
            conta_max = conta_max + 1
            cmdsql = "SELECT Valori.Data, Valori.Chiusura, Valori.Differenza, Valori.RNTitolo FROM Valori "
            cmdsql = cmdsql & "WHERE Valori.RNTitolo=? AND "
            cmdsql = cmdsql & "Valori.Data>=? AND "
            cmdsql = cmdsql & "Valori.Data<=? "
            cmdsql = cmdsql & "ORDER BY Valori.Data "

            cmmOpen1 = New OleDb.OleDbCommand
            With cmmOpen1
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .Parameters.Add("@RNTitolo", OleDb.OleDbType.Integer).Value = CInt(PreferenzeGenerali.LineareTitolo8)
                .Parameters.Add("@Data1", OleDb.OleDbType.Date).Value = t_data1.Value.Date
                .Parameters.Add("@Data2", OleDb.OleDbType.Date).Value = t_data2.Value.Date
            End With
            dtaAdapt = New OleDb.OleDbDataAdapter
            dtaAdapt.SelectCommand = cmmOpen1
            dtsGet1 = New DataSet
            dtaAdapt.Fill(dtsGet1)
            If dtsGet1.Tables(0).Rows.Count = 0 Then
                MsgBox("Titolo o Indice non trovato in Archivio !!!   Riselezionare nelle Impostazioni dei Grafici ...", MsgBoxStyle.Critical, PGLABEL)
                CursorOn()
                Exit Sub
            End If
            data = t_data1.Value.Date
            I = 0
            indice = 0
            If UCase(combo3.Text) = "VALORE" Then
                lastvalore = 0#
                curr_vals = 0#
                precedente_assente = False
                ' The walk takes one pass over the a days plus the rows, since the cursor only
                ' moves forward, apart from the temporary step back during interpolation.
                Do While I < a
                    data = DateAdd("d", I, t_data1.Value.Date)
                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                        If dtsGet1.Tables(0).Rows(indice).Item(0) = data Then ' data in archivio significa che esiste il valore!
                            var8(I) = dtsGet1.Tables(0).Rows(indice).Item(1)
                            curr_vals = var8(I)
                            datelabel(I) = data
                            precedente_assente = True
                            If indice <> dtsGet1.Tables(0).Rows.Count Then
                                indice = indice + 1
                            End If


                        Else
                            ' NULLI leaves curr_vals at the last stored closing. If the stored
                            ' rows run out after a NULLI gap, the tail still repeats that closing,
                            ' not 0.
                            If UCase(combo4.Text) = "NULLI" Then
                                var8(I) = 0#
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                var8(I) = curr_vals
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                If precedente_assente Then
                                    If indice Then
                                        indice = indice - 1
                                    End If
                                    conta_data = dtsGet1.Tables(0).Rows(indice).Item(0) 'data precedente esistente
                                    data_inizio_superiore = dtsGet1.Tables(0).Rows(indice).Item(1)
                                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                                        indice = indice + 1
                                    End If
                                    data_fine = dtsGet1.Tables(0).Rows(indice).Item(0) 'data seguente esistente
                                    data_fine_superiore = dtsGet1.Tables(0).Rows(indice).Item(1)
                                    differenza = data_fine_superiore - data_inizio_superiore
                                    par1 = DateDiff("d", conta_data, data_fine)
                                    ' An example with a flat price: equal closings on both sides
                                    ' give differenza 0, and every filled day repeats that
                                    ' closing.
                                    differenza = differenza / par1
                                    For I1 = 1 To par1 - 1
                                        var8(I) = data_inizio_superiore + (I1 * differenza)
                                        datelabel(I) = data
                                        I = I + 1
                                        data = DateAdd("d", I, t_data1.Value.Date)
                                    Next
                                    I = I - 1
                                Else
                                    var8(I) = curr_vals
                                    datelabel(I) = data
                                End If
                            End If
                        End If
                    Else
                        var8(I) = curr_vals
                        datelabel(I) = data
                    End If
                    I = I + 1
                Loop
            ElseIf UCase(combo3.Text) = "DIFFERENZA % TOTALE" Then
                lastvalore = 0#
                curr_vals = 0#
                primovalore_perdifftotale = 0#
                precedente_assente = False
                Do While I < a
                    data = DateAdd("d", I, t_data1.Value.Date)
                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                        If dtsGet1.Tables(0).Rows(indice).Item(0) = data Then ' data in archivio significa che esiste il valore!
                            ' Example: if the range starts two days before the first stored row,
                            ' days 0 and 1 get 0 from the gap branches and day 2 gets 0 as the
                            ' base day, so the series starts flat at 0.
                            If primovalore_perdifftotale = 0# Then ' il titolo e`esistito, ma forse non dall'inizio, percio` e`il 1 valore che prendo
                                primovalore_perdifftotale = dtsGet1.Tables(0).Rows(indice).Item(1)
                            Else
                                lastvalore = ((dtsGet1.Tables(0).Rows(indice).Item(1) / primovalore_perdifftotale) - 1) * 100
                            End If
                            var8(I) = lastvalore
                            curr_vals = lastvalore
                            datelabel(I) = data
                            precedente_assente = True
                            If indice <> dtsGet1.Tables(0).Rows.Count Then
                                indice = indice + 1
                            End If

                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                var8(I) = 0#
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                var8(I) = curr_vals
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                If precedente_assente Then
                                    If indice Then
                                        indice = indice - 1
                                    End If
                                    conta_data = dtsGet1.Tables(0).Rows(indice).Item(0) 'data precedente esistente
                                    data_inizio_superiore = lastvalore
                                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                                        indice = indice + 1
                                    End If
                                    data_fine = dtsGet1.Tables(0).Rows(indice).Item(0) 'data seguente esistente
                                    ' The next row's percentage depends only on its own closing
                                    ' and the fixed base, not on the filled values before it.
                                    data_fine_superiore = ((dtsGet1.Tables(0).Rows(indice).Item(1) / primovalore_perdifftotale) - 1) * 100
                                    differenza = data_fine_superiore - data_inizio_superiore
                                    par1 = DateDiff("d", conta_data, data_fine)
                                    differenza = differenza / par1
                                    For I1 = 1 To par1 - 1
                                        lastvalore = data_inizio_superiore + (I1 * differenza)
                                        var8(I) = lastvalore
                                        datelabel(I) = data
                                        I = I + 1
                                        data = DateAdd("d", I, t_data1.Value.Date)
                                    Next
                                    I = I - 1
                                    lastvalore = data_inizio_superiore
                                Else
                                    var8(I) = curr_vals
                                    datelabel(I) = data
                                End If
                            End If
                        End If
                    Else
                        var8(I) = curr_vals
                        datelabel(I) = data
                    End If
                    I = I + 1
                Loop
            End If
            dtsGet1 = Nothing
            dtaAdapt = Nothing
            cmmOpen1 = Nothing
        End If
        ' Slot 9 pass into var9. By this point up to eight earlier arrays may be filled and held
        ' in memory alongside datelabel.
        If PreferenzeGenerali.LineareTitolo9 Then ' traccia i linea il titolo 9
            ReDim var9(a)
            conta_max = conta_max + 1
            cmdsql = "SELECT Valori.Data, Valori.Chiusura, Valori.Differenza, Valori.RNTitolo FROM Valori "
            cmdsql = cmdsql & "WHERE Valori.RNTitolo=? AND "
            cmdsql = cmdsql & "Valori.Data>=? AND "
            cmdsql = cmdsql & "Valori.Data<=? "
            cmdsql = cmdsql & "ORDER BY Valori.Data "

            cmmOpen1 = New OleDb.OleDbCommand
            With cmmOpen1
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .Parameters.Add("@RNTitolo", OleDb.OleDbType.Integer).Value = CInt(PreferenzeGenerali.LineareTitolo9)
                .Parameters.Add("@Data1", OleDb.OleDbType.Date).Value = t_data1.Value.Date
                .Parameters.Add("@Data2", OleDb.OleDbType.Date).Value = t_data2.Value.Date
            End With
            dtaAdapt = New OleDb.OleDbDataAdapter
            dtaAdapt.SelectCommand = cmmOpen1
            dtsGet1 = New DataSet
            dtaAdapt.Fill(dtsGet1)
            If dtsGet1.Tables(0).Rows.Count = 0 Then
                MsgBox("Titolo o Indice non trovato in Archivio !!!   Riselezionare nelle Impostazioni dei Grafici ...", MsgBoxStyle.Critical, PGLABEL)
                CursorOn()
                Exit Sub
            End If
            data = t_data1.Value.Date
            I = 0
            indice = 0
            If UCase(combo3.Text) = "VALORE" Then
                lastvalore = 0#
                curr_vals = 0#
                precedente_assente = False
                Do While I < a
                    data = DateAdd("d", I, t_data1.Value.Date)
                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                        If dtsGet1.Tables(0).Rows(indice).Item(0) = data Then ' data in archivio significa che esiste il valore!
                            var9(I) = dtsGet1.Tables(0).Rows(indice).Item(1)
                            curr_vals = var9(I)
                            datelabel(I) = data
                            precedente_assente = True
                            If indice <> dtsGet1.Tables(0).Rows.Count Then
                                indice = indice + 1
                            End If


                        Else
                            ' The gap mode is read from combo4 on every missing day, so all slots
                            ' use the same mode in the same call.
                            If UCase(combo4.Text) = "NULLI" Then
                                var9(I) = 0#
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                var9(I) = curr_vals
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                If precedente_assente Then
                                    If indice Then
                                        indice = indice - 1
                                    End If
                                    conta_data = dtsGet1.Tables(0).Rows(indice).Item(0) 'data precedente esistente
                                    data_inizio_superiore = dtsGet1.Tables(0).Rows(indice).Item(1)
                                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                                        indice = indice + 1
                                    End If
                                    data_fine = dtsGet1.Tables(0).Rows(indice).Item(0) 'data seguente esistente
                                    data_fine_superiore = dtsGet1.Tables(0).Rows(indice).Item(1)
                                    ' differenza is a Single, so the step and the filled values
                                    ' keep about seven significant digits.
                                    differenza = data_fine_superiore - data_inizio_superiore
                                    par1 = DateDiff("d", conta_data, data_fine)
                                    differenza = differenza / par1
                                    For I1 = 1 To par1 - 1
                                        var9(I) = data_inizio_superiore + (I1 * differenza)
                                        datelabel(I) = data
                                        I = I + 1
                                        data = DateAdd("d", I, t_data1.Value.Date)
                                    Next
                                    I = I - 1
                                Else
                                    var9(I) = curr_vals
                                    datelabel(I) = data
                                End If
                            End If
                        End If
                    Else
                        var9(I) = curr_vals
                        datelabel(I) = data
                    End If
                    I = I + 1
                Loop
            ElseIf UCase(combo3.Text) = "DIFFERENZA % TOTALE" Then
                lastvalore = 0#
                curr_vals = 0#
                primovalore_perdifftotale = 0#
                precedente_assente = False
                Do While I < a
                    data = DateAdd("d", I, t_data1.Value.Date)
                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                        If dtsGet1.Tables(0).Rows(indice).Item(0) = data Then ' data in archivio significa che esiste il valore!
                            ' The base test compares the Double literal 0# with the Single
                            ' primovalore_perdifftotale, which is true only while no non-zero
                            ' closing has been taken.
                            If primovalore_perdifftotale = 0# Then ' il titolo e`esistito, ma forse non dall'inizio, percio` e`il 1 valore che prendo
                                primovalore_perdifftotale = dtsGet1.Tables(0).Rows(indice).Item(1)
                            Else
                                ' Example: base 20 and closing 21.5 give (1.075 - 1) * 100 = 7.5.
                                lastvalore = ((dtsGet1.Tables(0).Rows(indice).Item(1) / primovalore_perdifftotale) - 1) * 100
                            End If
                            var9(I) = lastvalore
                            curr_vals = lastvalore
                            datelabel(I) = data
                            precedente_assente = True
                            If indice <> dtsGet1.Tables(0).Rows.Count Then
                                indice = indice + 1
                            End If

                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                var9(I) = 0#
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                var9(I) = curr_vals
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                If precedente_assente Then
                                    If indice Then
                                        indice = indice - 1
                                    End If
                                    conta_data = dtsGet1.Tables(0).Rows(indice).Item(0) 'data precedente esistente
                                    data_inizio_superiore = lastvalore
                                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                                        indice = indice + 1
                                    End If
                                    data_fine = dtsGet1.Tables(0).Rows(indice).Item(0) 'data seguente esistente
                                    ' The same base divides both ends of the gap, so a base that
                                    ' is still 0 here would make this division fail or give an
                                    ' infinite value.
                                    data_fine_superiore = ((dtsGet1.Tables(0).Rows(indice).Item(1) / primovalore_perdifftotale) - 1) * 100
                                    differenza = data_fine_superiore - data_inizio_superiore
                                    par1 = DateDiff("d", conta_data, data_fine)
                                    differenza = differenza / par1
                                    For I1 = 1 To par1 - 1
                                        lastvalore = data_inizio_superiore + (I1 * differenza)
                                        var9(I) = lastvalore
                                        datelabel(I) = data
                                        I = I + 1
                                        data = DateAdd("d", I, t_data1.Value.Date)
                                    Next
                                    I = I - 1
                                    lastvalore = data_inizio_superiore
                                Else
                                    var9(I) = curr_vals
                                    datelabel(I) = data
                                End If
                            End If
                        End If
                    Else
                        var9(I) = curr_vals
                        datelabel(I) = data
                    End If
                    I = I + 1
                Loop
            End If
            dtsGet1 = Nothing
            dtaAdapt = Nothing
            cmmOpen1 = Nothing
        End If
        ' Slot 10 pass into var10, with the same query, cursor walk and gap rules as the earlier
        ' slots.
        If PreferenzeGenerali.LineareTitolo10 Then ' traccia i linea il titolo 10
            ReDim var10(a)
            conta_max = conta_max + 1
            cmdsql = "SELECT Valori.Data, Valori.Chiusura, Valori.Differenza, Valori.RNTitolo FROM Valori "
            cmdsql = cmdsql & "WHERE Valori.RNTitolo=? AND "
            cmdsql = cmdsql & "Valori.Data>=? AND "
            cmdsql = cmdsql & "Valori.Data<=? "
            cmdsql = cmdsql & "ORDER BY Valori.Data "

            cmmOpen1 = New OleDb.OleDbCommand
            With cmmOpen1
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .Parameters.Add("@RNTitolo", OleDb.OleDbType.Integer).Value = CInt(PreferenzeGenerali.LineareTitolo10)
                .Parameters.Add("@Data1", OleDb.OleDbType.Date).Value = t_data1.Value.Date
                .Parameters.Add("@Data2", OleDb.OleDbType.Date).Value = t_data2.Value.Date
            End With
            dtaAdapt = New OleDb.OleDbDataAdapter
            dtaAdapt.SelectCommand = cmmOpen1
            dtsGet1 = New DataSet
            dtaAdapt.Fill(dtsGet1)
            ' Rows for slot 10 that lie outside the two dates are never fetched, so they cannot
            ' affect the count tested here.
            If dtsGet1.Tables(0).Rows.Count = 0 Then
                MsgBox("Titolo o Indice non trovato in Archivio !!!   Riselezionare nelle Impostazioni dei Grafici ...", MsgBoxStyle.Critical, PGLABEL)
                CursorOn()
                Exit Sub
            End If
            data = t_data1.Value.Date
            I = 0
            indice = 0
            If UCase(combo3.Text) = "VALORE" Then
                lastvalore = 0#
                curr_vals = 0#
                precedente_assente = False
                Do While I < a
                    data = DateAdd("d", I, t_data1.Value.Date)
                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                        ' Every matched day both writes the value and moves the cursor, so after
                        ' all rows are matched, indice equals Rows.Count and the tail branch takes
                        ' over.
                        If dtsGet1.Tables(0).Rows(indice).Item(0) = data Then ' data in archivio significa che esiste il valore!
                            var10(I) = dtsGet1.Tables(0).Rows(indice).Item(1)
                            curr_vals = var10(I)
                            datelabel(I) = data
                            precedente_assente = True
                            If indice <> dtsGet1.Tables(0).Rows.Count Then
                                indice = indice + 1
                            End If


                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                var10(I) = 0#
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                var10(I) = curr_vals
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                ' Only the row on each side of the current gap is read, so the
                                ' interpolated values do not depend on rows further away.
                                If precedente_assente Then
                                    If indice Then
                                        indice = indice - 1
                                    End If
                                    conta_data = dtsGet1.Tables(0).Rows(indice).Item(0) 'data precedente esistente
                                    data_inizio_superiore = dtsGet1.Tables(0).Rows(indice).Item(1)
                                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                                        indice = indice + 1
                                    End If
                                    data_fine = dtsGet1.Tables(0).Rows(indice).Item(0) 'data seguente esistente
                                    data_fine_superiore = dtsGet1.Tables(0).Rows(indice).Item(1)
                                    differenza = data_fine_superiore - data_inizio_superiore
                                    par1 = DateDiff("d", conta_data, data_fine)
                                    ' Example: 7.5 on the 10th and 6 on the 13th give par1 3 and a
                                    ' step of -0.5, so the 11th and 12th get 7 and 6.5.
                                    differenza = differenza / par1
                                    For I1 = 1 To par1 - 1
                                        var10(I) = data_inizio_superiore + (I1 * differenza)
                                        datelabel(I) = data
                                        I = I + 1
                                        data = DateAdd("d", I, t_data1.Value.Date)
                                    Next
                                    I = I - 1
                                Else
                                    var10(I) = curr_vals
                                    datelabel(I) = data
                                End If
                            End If
                        End If
                    Else
                        var10(I) = curr_vals
                        datelabel(I) = data
                    End If
                    I = I + 1
                Loop
            ElseIf UCase(combo3.Text) = "DIFFERENZA % TOTALE" Then
                lastvalore = 0#
                curr_vals = 0#
                primovalore_perdifftotale = 0#
                precedente_assente = False
                Do While I < a
                    data = DateAdd("d", I, t_data1.Value.Date)
                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                        If dtsGet1.Tables(0).Rows(indice).Item(0) = data Then ' data in archivio significa che esiste il valore!
                            ' The first matched day writes lastvalore, still 0, into var10 and
                            ' curr_vals, so LINEARI gaps right after it carry 0 percent.
                            If primovalore_perdifftotale = 0# Then ' il titolo e`esistito, ma forse non dall'inizio, percio` e`il 1 valore che prendo
                                primovalore_perdifftotale = dtsGet1.Tables(0).Rows(indice).Item(1)
                            Else
                                ' Example: base 200 and closing 190 give (0.95 - 1) * 100 = -5.
                                lastvalore = ((dtsGet1.Tables(0).Rows(indice).Item(1) / primovalore_perdifftotale) - 1) * 100
                            End If
                            var10(I) = lastvalore
                            curr_vals = lastvalore
                            datelabel(I) = data
                            precedente_assente = True
                            If indice <> dtsGet1.Tables(0).Rows.Count Then
                                indice = indice + 1
                            End If

                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                var10(I) = 0#
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                var10(I) = curr_vals
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                If precedente_assente Then
                                    If indice Then
                                        indice = indice - 1
                                    End If
                                    conta_data = dtsGet1.Tables(0).Rows(indice).Item(0) 'data precedente esistente
                                    data_inizio_superiore = lastvalore
                                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                                        indice = indice + 1
                                    End If
                                    data_fine = dtsGet1.Tables(0).Rows(indice).Item(0) 'data seguente esistente
                                    ' The next row's closing is read through the cursor without
                                    ' consuming it; the cursor moves past it only when the loop
                                    ' matches that row's day.
                                    data_fine_superiore = ((dtsGet1.Tables(0).Rows(indice).Item(1) / primovalore_perdifftotale) - 1) * 100
                                    differenza = data_fine_superiore - data_inizio_superiore
                                    par1 = DateDiff("d", conta_data, data_fine)
                                    differenza = differenza / par1
                                    For I1 = 1 To par1 - 1
                                        lastvalore = data_inizio_superiore + (I1 * differenza)
                                        var10(I) = lastvalore
                                        datelabel(I) = data
                                        I = I + 1
                                        data = DateAdd("d", I, t_data1.Value.Date)
                                    Next
                                    I = I - 1
                                    lastvalore = data_inizio_superiore
                                Else
                                    var10(I) = curr_vals
                                    datelabel(I) = data
                                End If
                            End If
                        End If
                    Else
                        var10(I) = curr_vals
                        datelabel(I) = data
                    End If
                    I = I + 1
                Loop
            End If
            dtsGet1 = Nothing
            dtaAdapt = Nothing
            cmmOpen1 = Nothing
        End If
        ' Slot 11 pass into var11, the same walk as the earlier slots, with its own base and carry
        ' value.
        If PreferenzeGenerali.LineareTitolo11 Then ' traccia i linea il titolo 11
            ReDim var11(a)
            conta_max = conta_max + 1
            cmdsql = "SELECT Valori.Data, Valori.Chiusura, Valori.Differenza, Valori.RNTitolo FROM Valori "
            cmdsql = cmdsql & "WHERE Valori.RNTitolo=? AND "
            cmdsql = cmdsql & "Valori.Data>=? AND "
            cmdsql = cmdsql & "Valori.Data<=? "
            cmdsql = cmdsql & "ORDER BY Valori.Data "

            cmmOpen1 = New OleDb.OleDbCommand
            With cmmOpen1
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .Parameters.Add("@RNTitolo", OleDb.OleDbType.Integer).Value = CInt(PreferenzeGenerali.LineareTitolo11)
                .Parameters.Add("@Data1", OleDb.OleDbType.Date).Value = t_data1.Value.Date
                .Parameters.Add("@Data2", OleDb.OleDbType.Date).Value = t_data2.Value.Date
            End With
            dtaAdapt = New OleDb.OleDbDataAdapter
            dtaAdapt.SelectCommand = cmmOpen1
            dtsGet1 = New DataSet
            dtaAdapt.Fill(dtsGet1)
            ' At this point up to ten slots may already have been filled; an empty result here
            ' drops all of them.
            If dtsGet1.Tables(0).Rows.Count = 0 Then
                MsgBox("Titolo o Indice non trovato in Archivio !!!   Riselezionare nelle Impostazioni dei Grafici ...", MsgBoxStyle.Critical, PGLABEL)
                CursorOn()
                Exit Sub
            End If
            data = t_data1.Value.Date
            I = 0
            indice = 0
            If UCase(combo3.Text) = "VALORE" Then
                lastvalore = 0#
                curr_vals = 0#
                precedente_assente = False
                Do While I < a
                    data = DateAdd("d", I, t_data1.Value.Date)
                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                        ' The stored closing is taken from column 1 of the row; the Differenza
                        ' column selected by the query is not used in either mode.
                        If dtsGet1.Tables(0).Rows(indice).Item(0) = data Then ' data in archivio significa che esiste il valore!
                            var11(I) = dtsGet1.Tables(0).Rows(indice).Item(1)
                            curr_vals = var11(I)
                            datelabel(I) = data
                            precedente_assente = True
                            If indice <> dtsGet1.Tables(0).Rows.Count Then
                                indice = indice + 1
                            End If


                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                var11(I) = 0#
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                ' LINEARI writes a flat segment at the last stored closing until
                                ' the next stored row or the end of the range.
                                var11(I) = curr_vals
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                If precedente_assente Then
                                    If indice Then
                                        indice = indice - 1
                                    End If
                                    conta_data = dtsGet1.Tables(0).Rows(indice).Item(0) 'data precedente esistente
                                    data_inizio_superiore = dtsGet1.Tables(0).Rows(indice).Item(1)
                                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                                        indice = indice + 1
                                    End If
                                    data_fine = dtsGet1.Tables(0).Rows(indice).Item(0) 'data seguente esistente
                                    data_fine_superiore = dtsGet1.Tables(0).Rows(indice).Item(1)
                                    differenza = data_fine_superiore - data_inizio_superiore
                                    par1 = DateDiff("d", conta_data, data_fine)
                                    ' Example: 0.8 on the 2nd and 1.1 on the 5th give par1 3 and a
                                    ' step of about 0.1, so the 3rd and 4th get about 0.9 and 1.0.
                                    differenza = differenza / par1
                                    For I1 = 1 To par1 - 1
                                        var11(I) = data_inizio_superiore + (I1 * differenza)
                                        datelabel(I) = data
                                        I = I + 1
                                        data = DateAdd("d", I, t_data1.Value.Date)
                                    Next
                                    I = I - 1
                                Else
                                    var11(I) = curr_vals
                                    datelabel(I) = data
                                End If
                            End If
                        End If
                    Else
                        var11(I) = curr_vals
                        datelabel(I) = data
                    End If
                    I = I + 1
                Loop
            ElseIf UCase(combo3.Text) = "DIFFERENZA % TOTALE" Then
                lastvalore = 0#
                curr_vals = 0#
                primovalore_perdifftotale = 0#
                precedente_assente = False
                Do While I < a
                    data = DateAdd("d", I, t_data1.Value.Date)
                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                        If dtsGet1.Tables(0).Rows(indice).Item(0) = data Then ' data in archivio significa che esiste il valore!
                            ' The base for var11 is its own first closing in the range, so
                            ' comparing this series with another one shows relative change, not
                            ' price level.
                            If primovalore_perdifftotale = 0# Then ' il titolo e`esistito, ma forse non dall'inizio, percio` e`il 1 valore che prendo
                                primovalore_perdifftotale = dtsGet1.Tables(0).Rows(indice).Item(1)
                            Else
                                ' Example: base 12 and closing 15 give (1.25 - 1) * 100 = 25.
                                lastvalore = ((dtsGet1.Tables(0).Rows(indice).Item(1) / primovalore_perdifftotale) - 1) * 100
                            End If
                            var11(I) = lastvalore
                            curr_vals = lastvalore
                            datelabel(I) = data
                            precedente_assente = True
                            If indice <> dtsGet1.Tables(0).Rows.Count Then
                                indice = indice + 1
                            End If

                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                var11(I) = 0#
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                var11(I) = curr_vals
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                If precedente_assente Then
                                    If indice Then
                                        indice = indice - 1
                                    End If
                                    conta_data = dtsGet1.Tables(0).Rows(indice).Item(0) 'data precedente esistente
                                    data_inizio_superiore = lastvalore
                                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                                        indice = indice + 1
                                    End If
                                    data_fine = dtsGet1.Tables(0).Rows(indice).Item(0) 'data seguente esistente
                                    ' The end percentage and the start percentage share one base,
                                    ' so the fill is a straight line in percent as well as in
                                    ' price.
                                    data_fine_superiore = ((dtsGet1.Tables(0).Rows(indice).Item(1) / primovalore_perdifftotale) - 1) * 100
                                    differenza = data_fine_superiore - data_inizio_superiore
                                    par1 = DateDiff("d", conta_data, data_fine)
                                    differenza = differenza / par1
                                    For I1 = 1 To par1 - 1
                                        lastvalore = data_inizio_superiore + (I1 * differenza)
                                        var11(I) = lastvalore
                                        datelabel(I) = data
                                        I = I + 1
                                        data = DateAdd("d", I, t_data1.Value.Date)
                                    Next
                                    I = I - 1
                                    lastvalore = data_inizio_superiore
                                Else
                                    var11(I) = curr_vals
                                    datelabel(I) = data
                                End If
                            End If
                        End If
                    Else
                        var11(I) = curr_vals
                        datelabel(I) = data
                    End If
                    I = I + 1
                Loop
            End If
            dtsGet1 = Nothing
            dtaAdapt = Nothing
            cmmOpen1 = Nothing
        End If
        ' Slot 12 pass into var12, the last of the twelve preference slots read by this method.
        If PreferenzeGenerali.LineareTitolo12 Then ' traccia i linea il titolo 12
            ReDim var12(a)
            ' After this line conta_max holds the number of enabled slots, from 0 to 12, and
            ' becomes the chart's column count.
            conta_max = conta_max + 1
            cmdsql = "SELECT Valori.Data, Valori.Chiusura, Valori.Differenza, Valori.RNTitolo FROM Valori "
            cmdsql = cmdsql & "WHERE Valori.RNTitolo=? AND "
            cmdsql = cmdsql & "Valori.Data>=? AND "
            cmdsql = cmdsql & "Valori.Data<=? "
            cmdsql = cmdsql & "ORDER BY Valori.Data "

            cmmOpen1 = New OleDb.OleDbCommand
            With cmmOpen1
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .Parameters.Add("@RNTitolo", OleDb.OleDbType.Integer).Value = CInt(PreferenzeGenerali.LineareTitolo12)
                .Parameters.Add("@Data1", OleDb.OleDbType.Date).Value = t_data1.Value.Date
                .Parameters.Add("@Data2", OleDb.OleDbType.Date).Value = t_data2.Value.Date
            End With
            dtaAdapt = New OleDb.OleDbDataAdapter
            dtaAdapt.SelectCommand = cmmOpen1
            dtsGet1 = New DataSet
            dtaAdapt.Fill(dtsGet1)
            ' This is the last chance to leave without writing to the chart; after this block the
            ' method always reaches gra1.Refresh.
            If dtsGet1.Tables(0).Rows.Count = 0 Then
                MsgBox("Titolo o Indice non trovato in Archivio !!!   Riselezionare nelle Impostazioni dei Grafici ...", MsgBoxStyle.Critical, PGLABEL)
                CursorOn()
                Exit Sub
            End If
            data = t_data1.Value.Date
            I = 0
            indice = 0
            If UCase(combo3.Text) = "VALORE" Then
                lastvalore = 0#
                curr_vals = 0#
                precedente_assente = False
                Do While I < a
                    data = DateAdd("d", I, t_data1.Value.Date)
                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                        ' As in every slot, a stored row whose date is not this day stops the
                        ' cursor until the walk reaches that row's date.
                        If dtsGet1.Tables(0).Rows(indice).Item(0) = data Then ' data in archivio significa che esiste il valore!
                            var12(I) = dtsGet1.Tables(0).Rows(indice).Item(1)
                            curr_vals = var12(I)
                            datelabel(I) = data
                            precedente_assente = True
                            If indice <> dtsGet1.Tables(0).Rows.Count Then
                                indice = indice + 1
                            End If


                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                var12(I) = 0#
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                var12(I) = curr_vals
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                If precedente_assente Then
                                    If indice Then
                                        indice = indice - 1
                                    End If
                                    conta_data = dtsGet1.Tables(0).Rows(indice).Item(0) 'data precedente esistente
                                    data_inizio_superiore = dtsGet1.Tables(0).Rows(indice).Item(1)
                                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                                        indice = indice + 1
                                    End If
                                    data_fine = dtsGet1.Tables(0).Rows(indice).Item(0) 'data seguente esistente
                                    data_fine_superiore = dtsGet1.Tables(0).Rows(indice).Item(1)
                                    differenza = data_fine_superiore - data_inizio_superiore
                                    par1 = DateDiff("d", conta_data, data_fine)
                                    ' Example: 3 on the 1st and 3.6 on the 4th give par1 3 and a
                                    ' step of 0.2, so the 2nd and 3rd get 3.2 and 3.4.
                                    differenza = differenza / par1
                                    For I1 = 1 To par1 - 1
                                        var12(I) = data_inizio_superiore + (I1 * differenza)
                                        datelabel(I) = data
                                        I = I + 1
                                        data = DateAdd("d", I, t_data1.Value.Date)
                                    Next
                                    I = I - 1
                                Else
                                    var12(I) = curr_vals
                                    datelabel(I) = data
                                End If
                            End If
                        End If
                    Else
                        var12(I) = curr_vals
                        datelabel(I) = data
                    End If
                    I = I + 1
                Loop
            ElseIf UCase(combo3.Text) = "DIFFERENZA % TOTALE" Then
                lastvalore = 0#
                curr_vals = 0#
                primovalore_perdifftotale = 0#
                precedente_assente = False
                Do While I < a
                    data = DateAdd("d", I, t_data1.Value.Date)
                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                        If dtsGet1.Tables(0).Rows(indice).Item(0) = data Then ' data in archivio significa che esiste il valore!
                            If primovalore_perdifftotale = 0# Then ' il titolo e`esistito, ma forse non dall'inizio, percio` e`il 1 valore che prendo
                                primovalore_perdifftotale = dtsGet1.Tables(0).Rows(indice).Item(1)
                            Else
                                ' Example: base 4 and closing 3 give (0.75 - 1) * 100 = -25.
                                lastvalore = ((dtsGet1.Tables(0).Rows(indice).Item(1) / primovalore_perdifftotale) - 1) * 100
                            End If
                            var12(I) = lastvalore
                            curr_vals = lastvalore
                            datelabel(I) = data
                            precedente_assente = True
                            If indice <> dtsGet1.Tables(0).Rows.Count Then
                                indice = indice + 1
                            End If

                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                var12(I) = 0#
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                var12(I) = curr_vals
                                datelabel(I) = data
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                If precedente_assente Then
                                    If indice Then
                                        indice = indice - 1
                                    End If
                                    conta_data = dtsGet1.Tables(0).Rows(indice).Item(0) 'data precedente esistente
                                    data_inizio_superiore = lastvalore
                                    If indice <> dtsGet1.Tables(0).Rows.Count Then
                                        indice = indice + 1
                                    End If
                                    data_fine = dtsGet1.Tables(0).Rows(indice).Item(0) 'data seguente esistente
                                    ' The same percentage formula as at a matched row keeps the
                                    ' end of the interpolated line in step with the value the row
                                    ' itself will get.
                                    data_fine_superiore = ((dtsGet1.Tables(0).Rows(indice).Item(1) / primovalore_perdifftotale) - 1) * 100
                                    differenza = data_fine_superiore - data_inizio_superiore
                                    par1 = DateDiff("d", conta_data, data_fine)
                                    differenza = differenza / par1
                                    For I1 = 1 To par1 - 1
                                        lastvalore = data_inizio_superiore + (I1 * differenza)
                                        var12(I) = lastvalore
                                        datelabel(I) = data
                                        I = I + 1
                                        data = DateAdd("d", I, t_data1.Value.Date)
                                    Next
                                    I = I - 1
                                    lastvalore = data_inizio_superiore
                                Else
                                    var12(I) = curr_vals
                                    datelabel(I) = data
                                End If
                            End If
                        End If
                    Else
                        var12(I) = curr_vals
                        datelabel(I) = data
                    End If
                    I = I + 1
                Loop
            End If
            ' Slot 12's query objects are released, ending the first pass; every enabled array now
            ' holds a values.
            dtsGet1 = Nothing
            dtaAdapt = Nothing
            cmmOpen1 = Nothing
        End If
        ' The sampling step for the chart. Ranges under 1150 days plot every day, and each further
        ' band of 730 days adds 2 to the step, up to 21 from 7720 days on. Example: a = 3000 falls
        ' in the band from 2610 to 3339, so par1 = 7.
        If a < 1150 Then
            par1 = 1
        ElseIf a >= 1150 And a < 1880 Then
            par1 = 3
        ElseIf a >= 1880 And a < 2610 Then
            par1 = 5
        ElseIf a >= 2610 And a < 3340 Then
            par1 = 7
        ElseIf a >= 3340 And a < 4070 Then
            par1 = 9
        ElseIf a >= 4070 And a < 4800 Then
            par1 = 11
        ElseIf a >= 4800 And a < 5530 Then
            par1 = 13
        ElseIf a >= 5530 And a < 6260 Then
            par1 = 15
        ElseIf a >= 6260 And a < 6990 Then
            par1 = 17
        ElseIf a >= 6990 And a < 7720 Then
            par1 = 19
        ElseIf a >= 7720 Then
            par1 = 21
        End If
        ' The row count is the ceiling of a / par1, which matches how many values the For ... Step
        ' par1 loops below write. Example: a = 3000 and par1 = 7 leave a remainder of 4, so par2 =
        ' 428 + 1 = 429, and I = 0, 7, ..., 2996 is 429 values. a = 2000 with par1 = 5 divides
        ' exactly, so par2 = 400.
        If a Mod par1 Then
            par2 = a \ par1 + 1
        Else
            par2 = a \ par1
        End If
        ' One column per enabled slot, as counted in the first pass; the series indexes used below
        ' run from 1 to this count.
        gra1.ColumnCount = conta_max
        ' With AutoIncrement on, each assignment to Data moves the control's current point on to
        ' the next row, so the loops set Row only once per column.
        gra1.AutoIncrement = True
        ' The row count must equal the number of sampled days, so that each column's writes end
        ' exactly at the last row.
        gra1.RowCount = par2
        ' Reads the user's decimal separator from the regional settings in the registry; the
        ' result decides below how each value is handed to the chart.
        Value_sDecimal_C_U = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Control Panel\International", "sDecimal", "")
        ' indice is reused as the column counter, so enabled slots are packed into consecutive
        ' columns in slot order, whatever gaps there are between the slot numbers.
        indice = 0
        If PreferenzeGenerali.LineareTitolo1 Then
            indice = indice + 1
            ' Selects the column that the following Data writes go to.
            gra1.Column = indice
            ' The series at the same index gets butt caps, a solid pen of width 30, no statistic
            ' line and no markers.
            gra1.Plot.SeriesCollection.Item(indice).Pen.Cap = VtPenCap.VtPenCapButt 'tipo terminazione linee
            ' The stored colour is made non-negative with Math.Abs before LongToRGB splits it into
            ' r, g and b.
            colore = LongToRGB(Math.Abs(PreferenzeGenerali.LineareTitolo1Colore))
            gra1.Plot.SeriesCollection.Item(indice).Pen.VtColor.Set(colore.r, colore.g, colore.b) 'colore della riga
            gra1.Plot.SeriesCollection.Item(indice).Pen.Style = 1 'stile continuo
            gra1.Plot.SeriesCollection.Item(indice).Pen.Width = 30 ' spessore della riga
            ' The legend text is the name that GetNameTitolo returns for the slot's id.
            gra1.Plot.SeriesCollection.Item(indice).LegendText = GetNameTitolo(PreferenzeGenerali.LineareTitolo1)
            gra1.Plot.SeriesCollection.Item(indice).StatLine.Flag = 0 ' non visualizza basic stat line
            gra1.Plot.SeriesCollection.Item(indice).SeriesMarker.Show = False
            ' Row is reset to 1 for each column, because the previous column's writes left the
            ' current row at its end.
            gra1.Row = 1
            ' Samples days 0, par1, 2 * par1 and so on, below a; with par1 = 1, every day is
            ' written.
            For I = 0 To a - 1 Step par1
                ' Labels are rewritten for every column but come from the shared datelabel, so
                ' each column writes the same dates.
                gra1.RowLabel = Format(datelabel(I), "dd-MM-yy")
                If Value_sDecimal_C_U = "," Then
                    ' Str always writes a period as the decimal point and a leading space for
                    ' non-negative numbers. When the user's separator is a comma, that text is
                    ' passed through ScambiaSeparatore before it reaches the chart.
                    gra1.Data = ScambiaSeparatore(Str(var1(I)))
                Else
                    ' Any separator other than a comma, including an empty or missing setting,
                    ' hands the Single straight to Data.
                    gra1.Data = var1(I)
                End If
            Next
        End If
        ' Column for slot 2: it is column 2 when slot 1 is enabled and column 1 otherwise.
        If PreferenzeGenerali.LineareTitolo2 Then
            indice = indice + 1
            gra1.Column = indice
            gra1.Plot.SeriesCollection.Item(indice).Pen.Cap = VtPenCap.VtPenCapButt 'tipo terminazione linee
            colore = LongToRGB(Math.Abs(PreferenzeGenerali.LineareTitolo2Colore))
            gra1.Plot.SeriesCollection.Item(indice).Pen.VtColor.Set(colore.r, colore.g, colore.b) 'colore della riga
            gra1.Plot.SeriesCollection.Item(indice).Pen.Style = 1 'stile continuo
            gra1.Plot.SeriesCollection.Item(indice).Pen.Width = 30 ' spessore della riga
            gra1.Plot.SeriesCollection.Item(indice).LegendText = GetNameTitolo(PreferenzeGenerali.LineareTitolo2)
            gra1.Plot.SeriesCollection.Item(indice).StatLine.Flag = 0 ' non visualizza basic stat line
            gra1.Plot.SeriesCollection.Item(indice).SeriesMarker.Show = False
            gra1.Row = 1
            ' The same sampling as slot 1, so slot 2's points line up with the same dated rows.
            For I = 0 To a - 1 Step par1
                gra1.RowLabel = Format(datelabel(I), "dd-MM-yy")
                If Value_sDecimal_C_U = "," Then
                    gra1.Data = ScambiaSeparatore(Str(var2(I)))
                Else
                    gra1.Data = var2(I)
                End If
            Next
        End If
        ' Column for slot 3: its number is one more than the count of enabled slots among 1 and 2.
        If PreferenzeGenerali.LineareTitolo3 Then
            indice = indice + 1
            gra1.Column = indice
            gra1.Plot.SeriesCollection.Item(indice).Pen.Cap = VtPenCap.VtPenCapButt 'tipo terminazione linee
            colore = LongToRGB(Math.Abs(PreferenzeGenerali.LineareTitolo3Colore))
            gra1.Plot.SeriesCollection.Item(indice).Pen.VtColor.Set(colore.r, colore.g, colore.b) 'colore della riga
            gra1.Plot.SeriesCollection.Item(indice).Pen.Style = 1 'stile continuo
            gra1.Plot.SeriesCollection.Item(indice).Pen.Width = 30 ' spessore della riga
            gra1.Plot.SeriesCollection.Item(indice).LegendText = GetNameTitolo(PreferenzeGenerali.LineareTitolo3)
            gra1.Plot.SeriesCollection.Item(indice).StatLine.Flag = 0 ' non visualizza basic stat line
            gra1.Plot.SeriesCollection.Item(indice).SeriesMarker.Show = False
            gra1.Row = 1
            For I = 0 To a - 1 Step par1
                gra1.RowLabel = Format(datelabel(I), "dd-MM-yy")
                If Value_sDecimal_C_U = "," Then
                    gra1.Data = ScambiaSeparatore(Str(var3(I)))
                Else
                    gra1.Data = var3(I)
                End If
            Next
        End If
        ' Column for slot 4, numbered after every enabled lower slot.
        If PreferenzeGenerali.LineareTitolo4 Then
            indice = indice + 1
            gra1.Column = indice
            gra1.Plot.SeriesCollection.Item(indice).Pen.Cap = VtPenCap.VtPenCapButt 'tipo terminazione linee
            colore = LongToRGB(Math.Abs(PreferenzeGenerali.LineareTitolo4Colore))
            gra1.Plot.SeriesCollection.Item(indice).Pen.VtColor.Set(colore.r, colore.g, colore.b) 'colore della riga
            gra1.Plot.SeriesCollection.Item(indice).Pen.Style = 1 'stile continuo
            gra1.Plot.SeriesCollection.Item(indice).Pen.Width = 30 ' spessore della riga
            gra1.Plot.SeriesCollection.Item(indice).LegendText = GetNameTitolo(PreferenzeGenerali.LineareTitolo4)
            gra1.Plot.SeriesCollection.Item(indice).StatLine.Flag = 0 ' non visualizza basic stat line
            gra1.Plot.SeriesCollection.Item(indice).SeriesMarker.Show = False
            gra1.Row = 1
            For I = 0 To a - 1 Step par1
                gra1.RowLabel = Format(datelabel(I), "dd-MM-yy")
                If Value_sDecimal_C_U = "," Then
                    gra1.Data = ScambiaSeparatore(Str(var4(I)))
                Else
                    gra1.Data = var4(I)
                End If
            Next
        End If
        ' Column for slot 5; its colour comes from LineareTitolo5Colore and its legend from
        ' LineareTitolo5's id.
        If PreferenzeGenerali.LineareTitolo5 Then
            indice = indice + 1
            gra1.Column = indice
            gra1.Plot.SeriesCollection.Item(indice).Pen.Cap = VtPenCap.VtPenCapButt 'tipo terminazione linee
            colore = LongToRGB(Math.Abs(PreferenzeGenerali.LineareTitolo5Colore))
            gra1.Plot.SeriesCollection.Item(indice).Pen.VtColor.Set(colore.r, colore.g, colore.b) 'colore della riga
            gra1.Plot.SeriesCollection.Item(indice).Pen.Style = 1 'stile continuo
            gra1.Plot.SeriesCollection.Item(indice).Pen.Width = 30 ' spessore della riga
            gra1.Plot.SeriesCollection.Item(indice).LegendText = GetNameTitolo(PreferenzeGenerali.LineareTitolo5)
            gra1.Plot.SeriesCollection.Item(indice).StatLine.Flag = 0 ' non visualizza basic stat line
            gra1.Plot.SeriesCollection.Item(indice).SeriesMarker.Show = False
            gra1.Row = 1
            For I = 0 To a - 1 Step par1
                gra1.RowLabel = Format(datelabel(I), "dd-MM-yy")
                If Value_sDecimal_C_U = "," Then
                    gra1.Data = ScambiaSeparatore(Str(var5(I)))
                Else
                    gra1.Data = var5(I)
                End If
            Next
        End If
        ' Column for slot 6, written with the same styling and sampling as the other series.
        If PreferenzeGenerali.LineareTitolo6 Then
            indice = indice + 1
            gra1.Column = indice
            gra1.Plot.SeriesCollection.Item(indice).Pen.Cap = VtPenCap.VtPenCapButt 'tipo terminazione linee
            colore = LongToRGB(Math.Abs(PreferenzeGenerali.LineareTitolo6Colore))
            gra1.Plot.SeriesCollection.Item(indice).Pen.VtColor.Set(colore.r, colore.g, colore.b) 'colore della riga
            gra1.Plot.SeriesCollection.Item(indice).Pen.Style = 1 'stile continuo
            gra1.Plot.SeriesCollection.Item(indice).Pen.Width = 30 ' spessore della riga
            gra1.Plot.SeriesCollection.Item(indice).LegendText = GetNameTitolo(PreferenzeGenerali.LineareTitolo6)
            gra1.Plot.SeriesCollection.Item(indice).StatLine.Flag = 0 ' non visualizza basic stat line
            gra1.Plot.SeriesCollection.Item(indice).SeriesMarker.Show = False
            gra1.Row = 1
            For I = 0 To a - 1 Step par1
                gra1.RowLabel = Format(datelabel(I), "dd-MM-yy")
                If Value_sDecimal_C_U = "," Then
                    gra1.Data = ScambiaSeparatore(Str(var6(I)))
                Else
                    gra1.Data = var6(I)
                End If
            Next
        End If
        ' Column for slot 7; Row goes back to 1 below, so its values start at the first sampled
        ' day.
        If PreferenzeGenerali.LineareTitolo7 Then
            indice = indice + 1
            gra1.Column = indice
            gra1.Plot.SeriesCollection.Item(indice).Pen.Cap = VtPenCap.VtPenCapButt 'tipo terminazione linee
            colore = LongToRGB(Math.Abs(PreferenzeGenerali.LineareTitolo7Colore))
            gra1.Plot.SeriesCollection.Item(indice).Pen.VtColor.Set(colore.r, colore.g, colore.b) 'colore della riga
            gra1.Plot.SeriesCollection.Item(indice).Pen.Style = 1 'stile continuo
            gra1.Plot.SeriesCollection.Item(indice).Pen.Width = 30 ' spessore della riga
            gra1.Plot.SeriesCollection.Item(indice).LegendText = GetNameTitolo(PreferenzeGenerali.LineareTitolo7)
            gra1.Plot.SeriesCollection.Item(indice).StatLine.Flag = 0 ' non visualizza basic stat line
            gra1.Plot.SeriesCollection.Item(indice).SeriesMarker.Show = False
            gra1.Row = 1
            For I = 0 To a - 1 Step par1
                gra1.RowLabel = Format(datelabel(I), "dd-MM-yy")
                If Value_sDecimal_C_U = "," Then
                    gra1.Data = ScambiaSeparatore(Str(var7(I)))
                Else
                    gra1.Data = var7(I)
                End If
            Next
        End If
        ' Column for slot 8, filled from var8 only when the same slot test passed in the first
        ' pass.
        If PreferenzeGenerali.LineareTitolo8 Then
            indice = indice + 1
            gra1.Column = indice
            gra1.Plot.SeriesCollection.Item(indice).Pen.Cap = VtPenCap.VtPenCapButt 'tipo terminazione linee
            colore = LongToRGB(Math.Abs(PreferenzeGenerali.LineareTitolo8Colore))
            gra1.Plot.SeriesCollection.Item(indice).Pen.VtColor.Set(colore.r, colore.g, colore.b) 'colore della riga
            gra1.Plot.SeriesCollection.Item(indice).Pen.Style = 1 'stile continuo
            gra1.Plot.SeriesCollection.Item(indice).Pen.Width = 30 ' spessore della riga
            gra1.Plot.SeriesCollection.Item(indice).LegendText = GetNameTitolo(PreferenzeGenerali.LineareTitolo8)
            gra1.Plot.SeriesCollection.Item(indice).StatLine.Flag = 0 ' non visualizza basic stat line
            gra1.Plot.SeriesCollection.Item(indice).SeriesMarker.Show = False
            gra1.Row = 1
            For I = 0 To a - 1 Step par1
                gra1.RowLabel = Format(datelabel(I), "dd-MM-yy")
                If Value_sDecimal_C_U = "," Then
                    gra1.Data = ScambiaSeparatore(Str(var8(I)))
                Else
                    gra1.Data = var8(I)
                End If
            Next
        End If
        ' Column for slot 9, numbered after every enabled lower slot.
        If PreferenzeGenerali.LineareTitolo9 Then
            indice = indice + 1
            gra1.Column = indice
            gra1.Plot.SeriesCollection.Item(indice).Pen.Cap = VtPenCap.VtPenCapButt 'tipo terminazione linee
            colore = LongToRGB(Math.Abs(PreferenzeGenerali.LineareTitolo9Colore))
            gra1.Plot.SeriesCollection.Item(indice).Pen.VtColor.Set(colore.r, colore.g, colore.b) 'colore della riga
            gra1.Plot.SeriesCollection.Item(indice).Pen.Style = 1 'stile continuo
            gra1.Plot.SeriesCollection.Item(indice).Pen.Width = 30 ' spessore della riga
            gra1.Plot.SeriesCollection.Item(indice).LegendText = GetNameTitolo(PreferenzeGenerali.LineareTitolo9)
            gra1.Plot.SeriesCollection.Item(indice).StatLine.Flag = 0 ' non visualizza basic stat line
            gra1.Plot.SeriesCollection.Item(indice).SeriesMarker.Show = False
            gra1.Row = 1
            For I = 0 To a - 1 Step par1
                gra1.RowLabel = Format(datelabel(I), "dd-MM-yy")
                If Value_sDecimal_C_U = "," Then
                    gra1.Data = ScambiaSeparatore(Str(var9(I)))
                Else
                    gra1.Data = var9(I)
                End If
            Next
        End If
        ' Column for slot 10, using the same par1 step and par2 rows as every other column.
        If PreferenzeGenerali.LineareTitolo10 Then
            indice = indice + 1
            gra1.Column = indice
            gra1.Plot.SeriesCollection.Item(indice).Pen.Cap = VtPenCap.VtPenCapButt 'tipo terminazione linee
            colore = LongToRGB(Math.Abs(PreferenzeGenerali.LineareTitolo10Colore))
            gra1.Plot.SeriesCollection.Item(indice).Pen.VtColor.Set(colore.r, colore.g, colore.b) 'colore della riga
            gra1.Plot.SeriesCollection.Item(indice).Pen.Style = 1 'stile continuo
            gra1.Plot.SeriesCollection.Item(indice).Pen.Width = 30 ' spessore della riga
            gra1.Plot.SeriesCollection.Item(indice).LegendText = GetNameTitolo(PreferenzeGenerali.LineareTitolo10)
            gra1.Plot.SeriesCollection.Item(indice).StatLine.Flag = 0 ' non visualizza basic stat line
            gra1.Plot.SeriesCollection.Item(indice).SeriesMarker.Show = False
            gra1.Row = 1
            For I = 0 To a - 1 Step par1
                gra1.RowLabel = Format(datelabel(I), "dd-MM-yy")
                If Value_sDecimal_C_U = "," Then
                    gra1.Data = ScambiaSeparatore(Str(var10(I)))
                Else
                    gra1.Data = var10(I)
                End If
            Next
        End If
        ' Column for slot 11; its values go through the same separator handling as the others.
        If PreferenzeGenerali.LineareTitolo11 Then
            indice = indice + 1
            gra1.Column = indice
            gra1.Plot.SeriesCollection.Item(indice).Pen.Cap = VtPenCap.VtPenCapButt 'tipo terminazione linee
            colore = LongToRGB(Math.Abs(PreferenzeGenerali.LineareTitolo11Colore))
            gra1.Plot.SeriesCollection.Item(indice).Pen.VtColor.Set(colore.r, colore.g, colore.b) 'colore della riga
            gra1.Plot.SeriesCollection.Item(indice).Pen.Style = 1 'stile continuo
            gra1.Plot.SeriesCollection.Item(indice).Pen.Width = 30 ' spessore della riga
            gra1.Plot.SeriesCollection.Item(indice).LegendText = GetNameTitolo(PreferenzeGenerali.LineareTitolo11)
            gra1.Plot.SeriesCollection.Item(indice).StatLine.Flag = 0 ' non visualizza basic stat line
            gra1.Plot.SeriesCollection.Item(indice).SeriesMarker.Show = False
            gra1.Row = 1
            For I = 0 To a - 1 Step par1
                gra1.RowLabel = Format(datelabel(I), "dd-MM-yy")
                If Value_sDecimal_C_U = "," Then
                    gra1.Data = ScambiaSeparatore(Str(var11(I)))
                Else
                    gra1.Data = var11(I)
                End If
            Next
        End If
        ' Column for slot 12, the last one; after it indice equals conta_max.
        If PreferenzeGenerali.LineareTitolo12 Then
            indice = indice + 1
            gra1.Column = indice
            gra1.Plot.SeriesCollection.Item(indice).Pen.Cap = VtPenCap.VtPenCapButt 'tipo terminazione linee
            colore = LongToRGB(Math.Abs(PreferenzeGenerali.LineareTitolo12Colore))
            gra1.Plot.SeriesCollection.Item(indice).Pen.VtColor.Set(colore.r, colore.g, colore.b) 'colore della riga
            gra1.Plot.SeriesCollection.Item(indice).Pen.Style = 1 'stile continuo
            gra1.Plot.SeriesCollection.Item(indice).Pen.Width = 30 ' spessore della riga
            gra1.Plot.SeriesCollection.Item(indice).LegendText = GetNameTitolo(PreferenzeGenerali.LineareTitolo12)
            gra1.Plot.SeriesCollection.Item(indice).StatLine.Flag = 0 ' non visualizza basic stat line
            gra1.Plot.SeriesCollection.Item(indice).SeriesMarker.Show = False
            gra1.Row = 1
            For I = 0 To a - 1 Step par1
                gra1.RowLabel = Format(datelabel(I), "dd-MM-yy")
                If Value_sDecimal_C_U = "," Then
                    gra1.Data = ScambiaSeparatore(Str(var12(I)))
                Else
                    gra1.Data = var12(I)
                End If
            Next
        End If
        ' Redraws the control once all columns, labels and styles have been written.
        gra1.Refresh()
        '====================================================================
        CursorOn()
    End Sub

End Class
