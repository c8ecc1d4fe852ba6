' Loads one security's price rows from the Valori table and fills VettDatiGiorno with either one
' entry per row or one entry per week, month, quarter or year, depending on combo3. RiempiVett
' first counts the rows in the dtini..dtfin range, then reads the longer dtini2..dtfin range, and
' only rows near the end of that result update minass, maxass and maxvol. It leaves numval as the
' number of filled entries (from index 1) and numval2 as the count for the tail. When
' GraficoAvanzato.PivotPlot is set it finishes with CalcolaPivot, which reads those same entries
' and counts and can widen minass and maxass.
Partial Public Class f_grafse
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds VettDatiGiorno, numval, numval2 and the extremes from the database on each call,
    ''' using dtini, dtini2, dtfin and myrntitolo as already set on the form.
    ''' </summary>
    Private Sub RiempiVett()

        Dim mydataadp As OleDb.OleDbDataAdapter
        Dim mycmd As OleDb.OleDbCommand
        Dim myds As DataSet
        Dim myrow As DataRow
        Dim i As Integer
        Dim mydata As Long
        Dim numweek As Long
        Dim numweek2 As Long

        ' This first query's rows are only counted, so its result sets numval2 and nothing else.
        cmdsql = "SELECT Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza, RNTitolo " & _
             "FROM Valori WHERE Data>=%d AND Valori.Data<=%d AND RNTitolo=%n ORDER BY Data "

        ' The template's placeholders line up in order with the two dates and the security number
        ' passed here.
        SetParSQL(cmdsql, dtini, dtfin, myrntitolo)

        mycmd = New OleDb.OleDbCommand
        With Mycmd
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = cmdsql
        End With

        mydataadp = New OleDb.OleDbDataAdapter
        mydataadp.SelectCommand = mycmd

        myds = New DataSet
        mydataadp.Fill(myds)

        If myds.Tables(0).Rows.Count > 0 Then
            ' numval2 holds the row count of the dtini..dtfin range; later it marks where the tail
            ' of the longer result starts.
            numval2 = myds.Tables(0).Rows.Count
        Else
            numval2 = 0
        End If

        myds = Nothing
        mydataadp = Nothing
        mycmd = Nothing


        cmdsql = "SELECT Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza, RNTitolo " & _
                     "FROM Valori WHERE Data>=%d AND Valori.Data<=%d AND RNTitolo=%n ORDER BY Data "

        ' Same columns and filter as above, but from dtini2, so this result holds the rows that
        ' feed VettDatiGiorno.
        SetParSQL(cmdsql, dtini2, dtfin, myrntitolo)

        mycmd = New OleDb.OleDbCommand
        With mycmd
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = cmdsql
        End With

        mydataadp = New OleDb.OleDbDataAdapter
        mydataadp.SelectCommand = mycmd

        myds = New DataSet
        mydataadp.Fill(myds)

        If myds.Tables(0).Rows.Count > 0 Then

            numval = myds.Tables(0).Rows.Count
            ' ReDim without Preserve gives fresh zeroed entries, and the loops below depend on
            ' that: a Minimo or Massimo of 0 means the bucket is not set yet, and Volume and
            ' Differenza sums start from 0. Entries are used from index 1, and numval + 1 is
            ' enough because there are never more buckets than rows.
            ReDim VettDatiGiorno(numval + 1)

            ' minass starts very high so the first real minimum replaces it; minvol is only reset
            ' here.
            minvol = 0
            minass = 100000000
            maxass = 0
            maxvol = 0

            ' Indices 4 to 6 group rows into weeks; the later branches group them by month,
            ' quarter and year with the same logic.
            If combo3.SelectedIndex = 4 Or combo3.SelectedIndex = 5 Or combo3.SelectedIndex = 6 Then

                numweek = 1 '# GIORNI INTERVALLO
                numweek2 = 1
                i = 1
                ' With "ww" and Monday, DateDiff counts the Mondays crossed since the base date,
                ' so all rows in one Monday-to-Sunday week share this number; a Friday and the
                ' next Monday differ by 1. Row 0 is the earliest because the query orders by Data.
                mydata = DateDiff("ww", #1/1/1900#, myds.Tables(0).Rows(0).Item(0), FirstDayOfWeek.Monday)

                ' The first bucket's opening price is the opening of the first row.
                VettDatiGiorno(numweek).Apertura = myds.Tables(0).Rows(0).Item(1)

                For Each myrow In myds.Tables(0).Rows

                    ' A changed week number means the row starts a new bucket, which takes this
                    ' row's opening price.
                    If mydata <> DateDiff("ww", #1/1/1900#, myrow.Item(0), FirstDayOfWeek.Monday) Then
                        'prima di cambiare colonna 
                        mydata = DateDiff("ww", #1/1/1900#, myrow.Item(0), FirstDayOfWeek.Monday)
                        numweek = numweek + 1
                        VettDatiGiorno(numweek).Apertura = myrow.Item(1)
                        'FINE prima di cambiare colonna 
                        If i >= numval - numval2 Then numweek2 = numweek2 + 1
                    End If

                    ' Rewritten for every row, so Data ends up as the last date in the bucket,
                    ' which CalcolaPivot compares with today.
                    VettDatiGiorno(numweek).Data = myrow.Item(0)

                    ' A zero Minimo means the bucket is still empty, so the first row always sets
                    ' it; the same holds for Massimo below.
                    If VettDatiGiorno(numweek).Minimo = 0 Or myrow.Item(2) < VettDatiGiorno(numweek).Minimo Then
                        VettDatiGiorno(numweek).Minimo = myrow.Item(2)
                    End If

                    If VettDatiGiorno(numweek).Massimo = 0 Or myrow.Item(3) > VettDatiGiorno(numweek).Massimo Then
                        VettDatiGiorno(numweek).Massimo = myrow.Item(3)
                    End If

                    ' The close is the last row's close, while Volume and Differenza add up over
                    ' the bucket's rows.
                    VettDatiGiorno(numweek).Chiusura = myrow.Item(4)
                    VettDatiGiorno(numweek).Volume = VettDatiGiorno(numweek).Volume + myrow.Item(5)
                    VettDatiGiorno(numweek).Differenza = VettDatiGiorno(numweek).Differenza + myrow.Item(6)

                    ' i is the 1-based row index, so this covers the last numval2 + 1 rows; with
                    ' numval 10 and numval2 4 it covers rows 6 to 10. The bucket values checked
                    ' here can still be partial, but later rows of the same bucket check again.
                    If i >= numval - numval2 Then
                        ' A zero Minimo is skipped so an empty value cannot become the overall
                        ' minimum.
                        If VettDatiGiorno(numweek).Minimo < minass And VettDatiGiorno(numweek).Minimo <> 0 Then
                            minass = VettDatiGiorno(numweek).Minimo
                        End If
                        If VettDatiGiorno(numweek).Massimo > maxass Then
                            maxass = VettDatiGiorno(numweek).Massimo
                        End If
                        If VettDatiGiorno(numweek).Volume > maxvol Then
                            maxvol = VettDatiGiorno(numweek).Volume
                        End If
                    End If

                    i = i + 1
                Next

                ' From here numval counts buckets instead of rows, and numval2 counts buckets: 1
                ' to start with, plus one for each bucket that begins at a tail row.
                numval = numweek
                numval2 = numweek2
                '******************************************************************************************************************

            ElseIf combo3.SelectedIndex = 7 Or combo3.SelectedIndex = 8 Or combo3.SelectedIndex = 9 Then 'mm

                numweek = 1  '# GIORNI INTERVALLO
                numweek2 = 1
                i = 1
                ' For "m" the FirstDayOfWeek argument has no effect and DateDiff counts month
                ' boundaries, so 31 January and 1 February differ by 1.
                mydata = DateDiff("m", #1/1/1900#, myds.Tables(0).Rows(0).Item(0), FirstDayOfWeek.Monday)

                VettDatiGiorno(numweek).Apertura = myds.Tables(0).Rows(0).Item(1)

                For Each myrow In myds.Tables(0).Rows

                    If mydata <> DateDiff("m", #1/1/1900#, myrow.Item(0), FirstDayOfWeek.Monday) Then  'prima di cambiare colonna 
                        mydata = DateDiff("m", #1/1/1900#, myrow.Item(0), FirstDayOfWeek.Monday)
                        numweek = numweek + 1
                        VettDatiGiorno(numweek).Apertura = myrow.Item(1)
                        'FINE prima di cambiare colonna 
                        If i >= numval - numval2 Then numweek2 = numweek2 + 1
                    End If

                    VettDatiGiorno(numweek).Data = myrow.Item(0)

                    If VettDatiGiorno(numweek).Minimo = 0 Or myrow.Item(2) < VettDatiGiorno(numweek).Minimo Then
                        VettDatiGiorno(numweek).Minimo = myrow.Item(2)
                    End If

                    If VettDatiGiorno(numweek).Massimo = 0 Or myrow.Item(3) > VettDatiGiorno(numweek).Massimo Then
                        VettDatiGiorno(numweek).Massimo = myrow.Item(3)
                    End If

                    VettDatiGiorno(numweek).Chiusura = myrow.Item(4)
                    VettDatiGiorno(numweek).Volume = VettDatiGiorno(numweek).Volume + myrow.Item(5)
                    VettDatiGiorno(numweek).Differenza = VettDatiGiorno(numweek).Differenza + myrow.Item(6)

                    If i >= numval - numval2 Then
                        If VettDatiGiorno(numweek).Minimo < minass And VettDatiGiorno(numweek).Minimo <> 0 Then
                            minass = VettDatiGiorno(numweek).Minimo
                        End If
                        If VettDatiGiorno(numweek).Massimo > maxass Then
                            maxass = VettDatiGiorno(numweek).Massimo
                        End If
                        If VettDatiGiorno(numweek).Volume > maxvol Then
                            maxvol = VettDatiGiorno(numweek).Volume
                        End If
                    End If

                    i = i + 1
                Next

                numval = numweek
                numval2 = numweek2
                '******************************************************************************************************************

            ElseIf combo3.SelectedIndex = 10 Or combo3.SelectedIndex = 11 Or combo3.SelectedIndex = 12 Then  'qm

                numweek = 1  '# GIORNI INTERVALLO
                numweek2 = 1
                i = 1
                ' "q" counts quarter boundaries, so 31 March and 1 April fall in different
                ' buckets.
                mydata = DateDiff("q", #1/1/1900#, myds.Tables(0).Rows(0).Item(0), FirstDayOfWeek.Monday)

                VettDatiGiorno(numweek).Apertura = myds.Tables(0).Rows(0).Item(1)

                For Each myrow In myds.Tables(0).Rows

                    If mydata <> DateDiff("q", #1/1/1900#, myrow.Item(0), FirstDayOfWeek.Monday) Then  'prima di cambiare colonna 
                        mydata = DateDiff("q", #1/1/1900#, myrow.Item(0), FirstDayOfWeek.Monday)
                        numweek = numweek + 1
                        VettDatiGiorno(numweek).Apertura = myrow.Item(1)
                        'FINE prima di cambiare colonna 
                        If i >= numval - numval2 Then numweek2 = numweek2 + 1
                    End If

                    VettDatiGiorno(numweek).Data = myrow.Item(0)
                    If VettDatiGiorno(numweek).Minimo = 0 Or myrow.Item(2) < VettDatiGiorno(numweek).Minimo Then
                        VettDatiGiorno(numweek).Minimo = myrow.Item(2)
                    End If

                    If VettDatiGiorno(numweek).Massimo = 0 Or myrow.Item(3) > VettDatiGiorno(numweek).Massimo Then
                        VettDatiGiorno(numweek).Massimo = myrow.Item(3)
                    End If

                    VettDatiGiorno(numweek).Chiusura = myrow.Item(4)
                    VettDatiGiorno(numweek).Volume = VettDatiGiorno(numweek).Volume + myrow.Item(5)
                    VettDatiGiorno(numweek).Differenza = VettDatiGiorno(numweek).Differenza + myrow.Item(6)

                    If i >= numval - numval2 Then
                        If VettDatiGiorno(numweek).Minimo < minass And VettDatiGiorno(numweek).Minimo <> 0 Then
                            minass = VettDatiGiorno(numweek).Minimo
                        End If
                        If VettDatiGiorno(numweek).Massimo > maxass Then
                            maxass = VettDatiGiorno(numweek).Massimo
                        End If
                        If VettDatiGiorno(numweek).Volume > maxvol Then
                            maxvol = VettDatiGiorno(numweek).Volume
                        End If
                    End If

                    i = i + 1
                Next

                numval = numweek
                numval2 = numweek2
                '******************************************************************************************************************

            ElseIf combo3.SelectedIndex = 13 Or combo3.SelectedIndex = 14 Or combo3.SelectedIndex = 15 Then  'Yearly

                numweek = 1  '# GIORNI INTERVALLO
                numweek2 = 1
                i = 1
                ' "yyyy" counts year boundaries, so each calendar year is one bucket.
                mydata = DateDiff("yyyy", #1/1/1900#, myds.Tables(0).Rows(0).Item(0), FirstDayOfWeek.Monday)

                VettDatiGiorno(numweek).Apertura = myds.Tables(0).Rows(0).Item(1)

                For Each myrow In myds.Tables(0).Rows

                    If mydata <> DateDiff("yyyy", #1/1/1900#, myrow.Item(0), FirstDayOfWeek.Monday) Then  'prima di cambiare colonna 
                        mydata = DateDiff("yyyy", #1/1/1900#, myrow.Item(0), FirstDayOfWeek.Monday)
                        numweek = numweek + 1
                        VettDatiGiorno(numweek).Apertura = myrow.Item(1)
                        'FINE prima di cambiare colonna 
                        If i >= numval - numval2 Then numweek2 = numweek2 + 1
                    End If

                    VettDatiGiorno(numweek).Data = myrow.Item(0)
                    If VettDatiGiorno(numweek).Minimo = 0 Or myrow.Item(2) < VettDatiGiorno(numweek).Minimo Then
                        VettDatiGiorno(numweek).Minimo = myrow.Item(2)
                    End If

                    If VettDatiGiorno(numweek).Massimo = 0 Or myrow.Item(3) > VettDatiGiorno(numweek).Massimo Then
                        VettDatiGiorno(numweek).Massimo = myrow.Item(3)
                    End If

                    VettDatiGiorno(numweek).Chiusura = myrow.Item(4)
                    VettDatiGiorno(numweek).Volume = VettDatiGiorno(numweek).Volume + myrow.Item(5)
                    VettDatiGiorno(numweek).Differenza = VettDatiGiorno(numweek).Differenza + myrow.Item(6)

                    If i >= numval - numval2 Then
                        If VettDatiGiorno(numweek).Minimo < minass And VettDatiGiorno(numweek).Minimo <> 0 Then
                            minass = VettDatiGiorno(numweek).Minimo
                        End If
                        If VettDatiGiorno(numweek).Massimo > maxass Then
                            maxass = VettDatiGiorno(numweek).Massimo
                        End If
                        If VettDatiGiorno(numweek).Volume > maxvol Then
                            maxvol = VettDatiGiorno(numweek).Volume
                        End If
                    End If

                    i = i + 1
                Next

                numval = numweek
                numval2 = numweek2
                '******************************************************************************************************************

            Else
                ' Any other combo3 index copies rows one to one, so numval and numval2 keep their
                ' row counts.
                i = 1
                For Each myrow In myds.Tables(0).Rows
                    VettDatiGiorno(i).Data = myrow.Item(0)
                    VettDatiGiorno(i).Apertura = myrow.Item(1)
                    VettDatiGiorno(i).Minimo = myrow.Item(2)
                    VettDatiGiorno(i).Massimo = myrow.Item(3)
                    VettDatiGiorno(i).Chiusura = myrow.Item(4)
                    VettDatiGiorno(i).Volume = myrow.Item(5)
                    VettDatiGiorno(i).Differenza = myrow.Item(6)

                    ' Same tail rule as in the grouped branches: only the last numval2 + 1 rows
                    ' update the extremes.
                    If i >= numval - numval2 Then
                        If VettDatiGiorno(i).Minimo < minass And VettDatiGiorno(i).Minimo <> 0 Then
                            minass = VettDatiGiorno(i).Minimo
                        End If
                        If VettDatiGiorno(i).Massimo > maxass Then
                            maxass = VettDatiGiorno(i).Massimo
                        End If
                        If VettDatiGiorno(i).Volume > maxvol Then
                            maxvol = VettDatiGiorno(i).Volume
                        End If
                    End If

                    i = i + 1
                Next

            End If
        Else
            ' With no rows, numval is 0 and the array holds two zeroed entries; minass, maxass and
            ' maxvol keep whatever the previous call left in them.
            numval = 0
            ReDim VettDatiGiorno(numval + 1)
        End If

        myds = Nothing
        mydataadp = Nothing
        mycmd = Nothing

        ' Runs after the array and counts are final, because CalcolaPivot reads the last entry and
        ' widens the extremes set above.
        If GraficoAvanzato.PivotPlot Then CalcolaPivot()

    End Sub

    ''' <summary>
    ''' Computes classic floor pivot levels from one entry's high, low and close, stores them in the
    ''' ValPivot fields, and stretches minass and maxass so all levels fall inside the range.
    ''' </summary>
    Private Sub CalcolaPivot()

        Dim pos As Integer
        ' If the last entry's date is today, that period is still open, so the entry before it is
        ' used instead; in grouped modes this compares the last date in the bucket.
        If VettDatiGiorno(numval).Data = Now.Date Then
            pos = numval - 1
        Else
            pos = numval
        End If
        Dim PP As Single
        ' Example: high 110, low 90, close 100 give PP 100, S1 90, R1 110, S2 80, R2 120, S3 60,
        ' R3 140.
        PP = (VettDatiGiorno(pos).Massimo + VettDatiGiorno(pos).Minimo + VettDatiGiorno(pos).Chiusura) / 3
        ValPivot1S = (2 * PP) - VettDatiGiorno(pos).Massimo
        ValPivot1R = (2 * PP) - VettDatiGiorno(pos).Minimo
        ' R1 minus S1 equals high minus low, so S2 is PP minus the range and R2 is PP plus the
        ' range.
        ValPivot2S = PP - (ValPivot1R - ValPivot1S)
        ValPivot2R = (PP - ValPivot1S) + ValPivot1R
        ' The third levels move one more full high-low range out from the second levels.
        ValPivot3S = ValPivot2S - (VettDatiGiorno(pos).Massimo - VettDatiGiorno(pos).Minimo)
        ValPivot3R = ValPivot2R + (VettDatiGiorno(pos).Massimo - VettDatiGiorno(pos).Minimo)

        ' Supports can only lower minass and resistances can only raise maxass; a zero support is
        ' ignored, as zero minima are in RiempiVett.
        If ValPivot1S < minass And ValPivot1S <> 0 Then
            minass = ValPivot1S
        End If
        If ValPivot2S < minass And ValPivot2S <> 0 Then
            minass = ValPivot2S
        End If
        If ValPivot3S < minass And ValPivot3S <> 0 Then
            minass = ValPivot3S
        End If
        If ValPivot1R > maxass Then
            maxass = ValPivot1R
        End If
        If ValPivot2R > maxass Then
            maxass = ValPivot2R
        End If
        If ValPivot3R > maxass Then
            maxass = ValPivot3R
        End If

    End Sub

End Class
