' Computes one technical indicator over the daily series in VettDatiGiorno, chosen by
' combo1.SelectedIndex (0 to 8), and prepares it for charting. Each branch writes the indicator
' into Indicatore and its signal moving average into IndicatoreMM, using MediaM1 to MediaM3 and
' other day fields as scratch. It also appends a caption to stitolog, sets tind, sets the vertical
' range minind/maxind and the scale scalayi from hind, and copies day ik's two values into indpr
' and mmipr. When the secondary trading system is enabled and plotted, it scans for crossings of
' Indicatore over IndicatoreMM and adds indicator-specific codes to SegnaliTS. numval, numval2,
' ik, hind and the day array (indexed from 1) must be filled before the call.
Option Explicit On
Option Strict Off
Partial Public Class f_grafse
    Inherits System.Windows.Forms.Form

    Public Sub CalcIndicatore()
        ' The loop counters i and p are Single but index VettDatiGiorno; with Option Strict Off
        ' they are converted implicitly, so they must hold whole numbers.
        Dim i As Single, j0 As Single, k0 As Single, p As Single, prec As Single, num As Single, mm As Single
        Dim minimo As Single, massimo As Single, a As Single, b As Single, c As Single
        Dim start As Integer
        Dim flag As Integer
        ' With no loaded days, nothing is touched: stitolog, tind, the range and the scale keep
        ' their previous values.
        If numval = 0 Then Exit Sub

        ' Only the CMO periods get defaults when zero. Every other period parameter is used
        ' exactly as given, including as a divisor in its averages.
        If ParametriATT.GGBaseCMO = 0 Then ParametriATT.GGBaseCMO = 4
        If ParametriATT.GGMediaCMO = 0 Then ParametriATT.GGMediaCMO = 3

        ' minind starts at a sentinel far above any value, so the check after each range scan can
        ' tell whether any day qualified. maxind starts at 0, so a scanned maximum is never below
        ' 0.
        minind = 1000000000.0! : maxind = 0
        ' Day 1 is always marked -1 because every signal scan below starts at day 2.
        VettDatiGiorno(1).SegnaliTS = -1


        If combo1.SelectedIndex = 0 Then      'RSI
            ' tind is SelectedIndex + 1 in every branch, from 1 for RSI to 9 for CMO.
            tind = 1
            stitolog = stitolog & ",   RSI base " & Trim(Str(ParametriATT.GGBaseRSI)) & "g + Media Mobile a " & Trim(Str(ParametriATT.GGMediaMRSI)) & "g"
            ' RSI for day i uses the GGBaseRSI day-to-day close changes that end at day i. It
            ' needs i > GGBaseRSI so that the earliest close read, at i - GGBaseRSI, is day 1 or
            ' later.
            For i = 1 To numval
                If i > ParametriATT.GGBaseRSI Then
                    j0 = 0 : k0 = 0
                    For p = 1 To ParametriATT.GGBaseRSI
                        num = VettDatiGiorno(i - ParametriATT.GGBaseRSI + p).Chiusura - VettDatiGiorno(i - ParametriATT.GGBaseRSI + p - 1).Chiusura
                        If num > 0 Then
                            ' j0 totals the rises in the window and k0 totals the absolute falls.
                            ' A zero change adds to neither.
                            j0 = j0 + VettDatiGiorno(i - ParametriATT.GGBaseRSI + p).Chiusura - VettDatiGiorno(i - ParametriATT.GGBaseRSI + p - 1).Chiusura
                        ElseIf num < 0 Then
                            k0 = k0 + Math.Abs(VettDatiGiorno(i - ParametriATT.GGBaseRSI + p).Chiusura - VettDatiGiorno(i - ParametriATT.GGBaseRSI + p - 1).Chiusura)
                        End If
                    Next p
                    ' Each zero case is handled on its own so that j0 / k0 never divides by zero.
                    ' For example, j0 = 3 and k0 = 1 gives 100 - 100 / 4 = 75.
                    If j0 <> 0 And k0 = 0 Then
                        VettDatiGiorno(i).Indicatore = 100
                    ElseIf j0 = 0 And k0 <> 0 Then
                        VettDatiGiorno(i).Indicatore = 0
                    ElseIf j0 <> 0 And k0 <> 0 Then
                        VettDatiGiorno(i).Indicatore = 100 - (100 / (1 + (j0 / k0)))
                    ElseIf j0 = 0 And k0 = 0 Then
                        VettDatiGiorno(i).Indicatore = 50
                    End If
                Else
                    ' Days without a full window get the neutral value 50.
                    VettDatiGiorno(i).Indicatore = 50
                End If
            Next i
            ' indpr holds the indicator at day ik, taken before the moving average is computed. It
            ' only reads Indicatore, so the order does not matter here.
            indpr = VettDatiGiorno(ik).Indicatore
            ' RSI lives in 0..100, so the range is fixed and no min/max scan is done. With hind =
            ' 200, scalayi is 0.5 indicator units per vertical unit.
            minind = 0 : maxind = 100
            scalayi = (maxind - minind) / hind
            For i = 1 To numval
                ' Every branch uses this moving-average pattern. Days before the period copy day
                ' 1's value, the day equal to the period seeds with the plain mean of days 1..N,
                ' and later days use an EMA with weight 2 / (N + 1). For N = 3 the weight is 0.5:
                ' today 60 and yesterday's average 50 give 55.
                If i > (ParametriATT.GGMediaMRSI - 1) Then
                    If i = ParametriATT.GGMediaMRSI Then
                        prec = 0
                        For p = 1 To ParametriATT.GGMediaMRSI
                            prec = prec + VettDatiGiorno(p).Indicatore
                        Next p
                        ' The seed averages days 1..N, which include the neutral warm-up values
                        ' set above.
                        prec = prec / ParametriATT.GGMediaMRSI
                        VettDatiGiorno(i).IndicatoreMM = prec
                    Else
                        prec = 2 / (ParametriATT.GGMediaMRSI + 1)
                        VettDatiGiorno(i).IndicatoreMM = prec * VettDatiGiorno(i).Indicatore + (1 - prec) * VettDatiGiorno(i - 1).IndicatoreMM
                    End If
                Else
                    VettDatiGiorno(i).IndicatoreMM = VettDatiGiorno(1).Indicatore
                End If
            Next i
            ' mmipr is read after the loop so that day ik's average is already filled.
            mmipr = VettDatiGiorno(ik).IndicatoreMM

            '-----------   17/01/05 (V 16 b7)
            If ParametriATT.AttivazioneTSSec And GraficoAvanzato.TSSecondarioPlot Then         'SE VISUALIZZARE TS SECONDARIO:
                ' Signals are suppressed until both the indicator window and the average window
                ' are full. The later of the two periods marks the last excluded day.
                start = ParametriATT.GGBaseRSI     'N max gg consecutivi (episodi da non considerare) :
                If start < ParametriATT.GGMediaMRSI Then start = ParametriATT.GGMediaMRSI
                flag = 0
                For i = 2 To numval
                    ' Excluded days are reset to -1, and the GoTo jumps to the labelled Next,
                    ' skipping the crossing tests.
                    If i <= start Then VettDatiGiorno(i).SegnaliTS = -1 : GoTo 9999
                    ' An upward crossing means the indicator was below its average yesterday and
                    ' above it today. A strict inequality on both days is required, so touching
                    ' the average does not count.
                    If (VettDatiGiorno(i - 1).Indicatore < VettDatiGiorno(i - 1).IndicatoreMM) And (VettDatiGiorno(i).Indicatore > VettDatiGiorno(i).IndicatoreMM) Then
                        ' The crossing counts only in an extreme zone. With TSSecSogliaPercRSI =
                        ' 40 the bands are 70 and 30, so the average must be at least 70 or the
                        ' indicator at most 30.
                        If Math.Abs(VettDatiGiorno(i).IndicatoreMM) >= 50 + ParametriATT.TSSecSogliaPercRSI / 100 * 50 Or Math.Abs(VettDatiGiorno(i).Indicatore) <= 50 - ParametriATT.TSSecSogliaPercRSI / 100 * 50 Then
                            ' The code is added to whatever SegnaliTS already holds for this day.
                            ' This routine resets only day 1 and the excluded days. flag records
                            ' that a buy crossing was counted.
                            VettDatiGiorno(i).SegnaliTS = VettDatiGiorno(i).SegnaliTS + 10 : flag = 1
                        End If
                    ElseIf (VettDatiGiorno(i - 1).Indicatore > VettDatiGiorno(i - 1).IndicatoreMM) And (VettDatiGiorno(i).Indicatore < VettDatiGiorno(i).IndicatoreMM) AndAlso (flag = 1 _
                        Or flag = 1 And (Math.Abs(VettDatiGiorno(i).IndicatoreMM) >= 50 + ParametriATT.TSSecSogliaPercRSI / 100 * 50 Or Math.Abs(VettDatiGiorno(i).Indicatore) <= 50 - ParametriATT.TSSecSogliaPercRSI / 100 * 50)) Then
                        ' The condition holds whenever flag is 1, so a downward crossing is marked
                        ' only after a counted upward one. Resetting flag makes signals alternate.
                        ' Each indicator uses its own power of ten (10/20 here, 100/200 for ROC,
                        ' up to 1000000000/2000000000 for CMO), so codes from different indicators
                        ' add to separate digits.
                        VettDatiGiorno(i).SegnaliTS = VettDatiGiorno(i).SegnaliTS + 20 : flag = 0
                    End If
9999:           Next i
            End If


        ElseIf combo1.SelectedIndex = 1 Then     ' ROC
            tind = 2
            stitolog = stitolog & ",   ROC base " & Trim(Str(ParametriATT.GGBaseROC)) & "g + Media Mobile a " & Trim(Str(ParametriATT.GGMediaMROC)) & "g"
            For i = 1 To numval
                If i > ParametriATT.GGBaseROC Then
                    ' Percentage change of the close over GGBaseROC days. For example, a close of
                    ' 110 against 100 gives 10.
                    VettDatiGiorno(i).Indicatore = 100 * (VettDatiGiorno(i).Chiusura - VettDatiGiorno(i - ParametriATT.GGBaseROC).Chiusura) / VettDatiGiorno(i - ParametriATT.GGBaseROC).Chiusura
                Else
                    ' Warm-up days are 0, and the scan below skips zeros when looking for the
                    ' minimum.
                    VettDatiGiorno(i).Indicatore = 0
                End If
                ' The range is measured only over the last numval2 + 1 days (i >= numval -
                ' numval2). Exact zeros are ignored for the minimum, but they can still set the
                ' maximum.
                If i >= (numval - numval2) Then
                    If VettDatiGiorno(i).Indicatore < minind And VettDatiGiorno(i).Indicatore <> 0 Then minind = VettDatiGiorno(i).Indicatore
                    If VettDatiGiorno(i).Indicatore > maxind Then maxind = VettDatiGiorno(i).Indicatore
                End If
            Next i
            For i = 1 To numval
                If i > (ParametriATT.GGMediaMROC - 1) Then
                    If i = ParametriATT.GGMediaMROC Then
                        prec = 0
                        For p = 1 To ParametriATT.GGMediaMROC
                            prec = prec + VettDatiGiorno(p).Indicatore
                        Next p
                        prec = prec / ParametriATT.GGMediaMROC
                        VettDatiGiorno(i).IndicatoreMM = prec
                    Else
                        prec = 2 / (ParametriATT.GGMediaMROC + 1)
                        VettDatiGiorno(i).IndicatoreMM = prec * VettDatiGiorno(i).Indicatore + (1 - prec) * VettDatiGiorno(i - 1).IndicatoreMM
                    End If
                Else
                    VettDatiGiorno(i).IndicatoreMM = VettDatiGiorno(1).Indicatore
                End If
                ' The average is scanned over the same window, so the range covers both plotted
                ' lines.
                If i >= (numval - numval2) Then
                    If VettDatiGiorno(i).IndicatoreMM < minind And VettDatiGiorno(i).IndicatoreMM <> 0 Then minind = VettDatiGiorno(i).IndicatoreMM
                    If VettDatiGiorno(i).IndicatoreMM > maxind Then maxind = VettDatiGiorno(i).IndicatoreMM
                End If
            Next i
            ' If every scanned value was zero or nothing was scanned, the sentinel and 0 are still
            ' in place, and a default range of -5..5 is used.
            If minind = 1000000000.0! And maxind = 0 Then maxind = 5 : minind = -5
            indpr = VettDatiGiorno(ik).Indicatore
            mmipr = VettDatiGiorno(ik).IndicatoreMM
            ' The range is made symmetric around zero using the larger magnitude. For example, min
            ' -3 and max 8 become -8..8, and scalayi is then 16 / hind.
            If Math.Abs(maxind) > Math.Abs(minind) Then minind = -Math.Abs(maxind) Else maxind = Math.Abs(minind)
            scalayi = maxind * 2 / hind

            '-----------   17/01/05 (V 16 b7)
            If ParametriATT.AttivazioneTSSec And GraficoAvanzato.TSSecondarioPlot Then         'SE VISUALIZZARE TS SECONDARIO:
                ' The signal scan has the same structure as RSI, but the threshold scales with the
                ' symmetric maxind instead of fixed bands.
                start = ParametriATT.GGBaseROC     'N max gg consecutivi (episodi da non considerare) :
                If start < ParametriATT.GGMediaMROC Then start = ParametriATT.GGMediaMROC
                flag = 0
                For i = 2 To numval
                    If i <= start Then VettDatiGiorno(i).SegnaliTS = -1 : GoTo 9998
                    If (VettDatiGiorno(i - 1).Indicatore < VettDatiGiorno(i - 1).IndicatoreMM) And (VettDatiGiorno(i).Indicatore > VettDatiGiorno(i).IndicatoreMM) Then
                        ' For example, TSSecSogliaPercROC = 20 with maxind = 8 requires
                        ' |IndicatoreMM| >= 1.6 on the crossing day.
                        If Math.Abs(VettDatiGiorno(i).IndicatoreMM) >= ParametriATT.TSSecSogliaPercROC / 100 * maxind Then
                            VettDatiGiorno(i).SegnaliTS = VettDatiGiorno(i).SegnaliTS + 100 : flag = 1
                        End If
                    ElseIf (VettDatiGiorno(i - 1).Indicatore > VettDatiGiorno(i - 1).IndicatoreMM) And (VettDatiGiorno(i).Indicatore < VettDatiGiorno(i).IndicatoreMM) AndAlso (flag = 1 _
                        Or flag = 1 And (Math.Abs(VettDatiGiorno(i).IndicatoreMM) >= ParametriATT.TSSecSogliaPercROC / 100 * maxind)) Then
                        VettDatiGiorno(i).SegnaliTS = VettDatiGiorno(i).SegnaliTS + 200 : flag = 0
                    End If
9998:           Next i
            End If


        ElseIf combo1.SelectedIndex = 2 Then  'MACD
            tind = 3
            stitolog = stitolog & ",   MACD + Media Mobile a " & Trim$(Str(ParametriATT.GGMediaMMACD)) & "g"
            ' MediaM1 is a 26-day EMA of closes, seeded on day 26 with the mean of closes 1..26
            ' and then weighted 2/27. Earlier days copy day 1's close.
            For i = 1 To numval
                If i > 25 Then
                    If i = 26 Then
                        prec = 0
                        For p = 1 To 26
                            prec = prec + VettDatiGiorno(p).Chiusura
                        Next p
                        prec = prec / 26
                        VettDatiGiorno(i).MediaM1 = prec
                    Else
                        prec = 2 / 27
                        VettDatiGiorno(i).MediaM1 = prec * VettDatiGiorno(i).Chiusura + (1 - prec) * VettDatiGiorno(i - 1).MediaM1
                    End If
                Else
                    VettDatiGiorno(i).MediaM1 = VettDatiGiorno(1).Chiusura
                End If
            Next i
            ' MediaM2 is the 12-day counterpart: it is seeded on day 12 and weighted 2/13.
            For i = 1 To numval
                If i > 11 Then
                    If i = 12 Then
                        prec = 0
                        For p = 1 To 12
                            prec = prec + VettDatiGiorno(p).Chiusura
                        Next p
                        prec = prec / 12
                        VettDatiGiorno(i).MediaM2 = prec
                    Else
                        prec = 2 / 13
                        VettDatiGiorno(i).MediaM2 = prec * VettDatiGiorno(i).Chiusura + (1 - prec) * VettDatiGiorno(i - 1).MediaM2
                    End If
                Else
                    VettDatiGiorno(i).MediaM2 = VettDatiGiorno(1).Chiusura
                End If
            Next i
            For i = 1 To numval
                ' The indicator is the 12-day average minus the 26-day average. Both are day 1's
                ' close during warm-up, so it is 0 up to day 11.
                VettDatiGiorno(i).Indicatore = VettDatiGiorno(i).MediaM2 - VettDatiGiorno(i).MediaM1
                If i >= (numval - numval2) Then
                    If VettDatiGiorno(i).Indicatore < minind And VettDatiGiorno(i).Indicatore <> 0 Then minind = VettDatiGiorno(i).Indicatore
                    If VettDatiGiorno(i).Indicatore > maxind Then maxind = VettDatiGiorno(i).Indicatore
                End If
            Next i
            For i = 1 To numval
                If i > (ParametriATT.GGMediaMMACD - 1) Then
                    If i = ParametriATT.GGMediaMMACD Then
                        prec = 0
                        For p = 1 To ParametriATT.GGMediaMMACD
                            prec = prec + VettDatiGiorno(p).Indicatore
                        Next p
                        prec = prec / ParametriATT.GGMediaMMACD
                        VettDatiGiorno(i).IndicatoreMM = prec
                    Else
                        prec = 2 / (ParametriATT.GGMediaMMACD + 1)
                        VettDatiGiorno(i).IndicatoreMM = prec * VettDatiGiorno(i).Indicatore + (1 - prec) * VettDatiGiorno(i - 1).IndicatoreMM
                    End If
                Else
                    VettDatiGiorno(i).IndicatoreMM = VettDatiGiorno(1).Indicatore
                End If
                If i >= (numval - numval2) Then
                    If VettDatiGiorno(i).IndicatoreMM < minind And VettDatiGiorno(i).IndicatoreMM <> 0 Then minind = VettDatiGiorno(i).IndicatoreMM
                    If VettDatiGiorno(i).IndicatoreMM > maxind Then maxind = VettDatiGiorno(i).IndicatoreMM
                End If
            Next i
            If minind = 1000000000.0! And maxind = 0 Then maxind = 5 : minind = -5
            indpr = VettDatiGiorno(ik).Indicatore
            mmipr = VettDatiGiorno(ik).IndicatoreMM
            If Math.Abs(maxind) > Math.Abs(minind) Then minind = -Math.Abs(maxind) Else maxind = Math.Abs(minind)
            scalayi = maxind * 2 / hind

            '-----------   17/01/05 (V 16 b7)
            If ParametriATT.AttivazioneTSSec And GraficoAvanzato.TSSecondarioPlot Then         'SE VISUALIZZARE TS SECONDARIO:
                ' The fixed 26 is the slow average's period, so signals wait at least until it is
                ' seeded.
                start = 26     'N max gg consecutivi (episodi da non considerare) :
                If start < ParametriATT.GGMediaMMACD Then start = ParametriATT.GGMediaMMACD
                flag = 0
                For i = 2 To numval
                    If i <= start Then VettDatiGiorno(i).SegnaliTS = -1 : GoTo 9997
                    If (VettDatiGiorno(i - 1).Indicatore < VettDatiGiorno(i - 1).IndicatoreMM) And (VettDatiGiorno(i).Indicatore > VettDatiGiorno(i).IndicatoreMM) Then
                        If Math.Abs(VettDatiGiorno(i).IndicatoreMM) >= ParametriATT.TSSecSogliaPercMACD / 100 * maxind Then
                            VettDatiGiorno(i).SegnaliTS = VettDatiGiorno(i).SegnaliTS + 1000 : flag = 1
                        End If
                    ElseIf (VettDatiGiorno(i - 1).Indicatore > VettDatiGiorno(i - 1).IndicatoreMM) And (VettDatiGiorno(i).Indicatore < VettDatiGiorno(i).IndicatoreMM) AndAlso (flag = 1 _
                        Or flag = 1 And (Math.Abs(VettDatiGiorno(i).IndicatoreMM) >= ParametriATT.TSSecSogliaPercMACD / 100 * maxind)) Then
                        VettDatiGiorno(i).SegnaliTS = VettDatiGiorno(i).SegnaliTS + 2000 : flag = 0
                    End If
9997:           Next i
            End If

        ElseIf combo1.SelectedIndex = 3 Then   'Pista ciclica
            tind = 4
            stitolog = stitolog & ",   Pista Ciclica base " & Trim(Str(ParametriATT.GGPistaC)) & "g + Media Mobile a " & Trim(Str(ParametriATT.GGMediaPistaC)) & "g"
            ' In this first pass Indicatore holds an EMA of closes with weight 2 / (GGPistaC + 1).
            ' Days up to GGPistaC hold day 1's close, and that is the value the EMA starts from.
            For i = 1 To numval
                If i > ParametriATT.GGPistaC Then
                    If i = ParametriATT.GGPistaC Then
                        prec = 0
                        For p = 1 To ParametriATT.GGPistaC
                            prec = prec + VettDatiGiorno(i - ParametriATT.GGPistaC + p - 1).Chiusura
                        Next p
                        prec = prec / ParametriATT.GGPistaC
                        VettDatiGiorno(i).Indicatore = prec
                    Else
                        prec = VettDatiGiorno(i - 1).Indicatore
                        prec = VettDatiGiorno(i).Chiusura * 2 / (ParametriATT.GGPistaC + 1) + prec * (1 - 2 / (ParametriATT.GGPistaC + 1))
                        VettDatiGiorno(i).Indicatore = prec
                    End If
                Else
                    VettDatiGiorno(i).Indicatore = VettDatiGiorno(1).Chiusura
                End If
            Next i
            For i = 1 To numval
                If i > ParametriATT.GGPistaC Then
                    ' The average is replaced in place by the close's percentage distance above
                    ' it. For example, a close of 105 against an average of 100 gives 100 * 5 /
                    ' 105 ≈ 4.76. Warm-up days become 0.
                    VettDatiGiorno(i).Indicatore = 100 * (VettDatiGiorno(i).Chiusura - VettDatiGiorno(i).Indicatore) / VettDatiGiorno(i).Chiusura
                Else
                    VettDatiGiorno(i).Indicatore = 0
                End If
                If i >= (numval - numval2) Then
                    If VettDatiGiorno(i).Indicatore < minind And VettDatiGiorno(i).Indicatore <> 0 Then minind = VettDatiGiorno(i).Indicatore
                    If VettDatiGiorno(i).Indicatore > maxind Then maxind = VettDatiGiorno(i).Indicatore
                End If
            Next i
            For i = 1 To numval
                If i > (ParametriATT.GGMediaPistaC - 1) Then
                    If i = ParametriATT.GGMediaPistaC Then
                        prec = 0
                        For p = 1 To ParametriATT.GGMediaPistaC
                            prec = prec + VettDatiGiorno(p).Indicatore
                        Next p
                        prec = prec / ParametriATT.GGMediaPistaC
                        VettDatiGiorno(i).IndicatoreMM = prec
                    Else
                        prec = 2 / (ParametriATT.GGMediaPistaC + 1)
                        VettDatiGiorno(i).IndicatoreMM = prec * VettDatiGiorno(i).Indicatore + (1 - prec) * VettDatiGiorno(i - 1).IndicatoreMM
                    End If
                Else
                    VettDatiGiorno(i).IndicatoreMM = VettDatiGiorno(1).Indicatore
                End If
                If i >= (numval - numval2) Then
                    If VettDatiGiorno(i).IndicatoreMM < minind And VettDatiGiorno(i).IndicatoreMM <> 0 Then minind = VettDatiGiorno(i).IndicatoreMM
                    If VettDatiGiorno(i).IndicatoreMM > maxind Then maxind = VettDatiGiorno(i).IndicatoreMM
                End If
            Next i
            If minind = 1000000000.0! And maxind = 0 Then maxind = 5 : minind = -5
            indpr = VettDatiGiorno(ik).Indicatore
            mmipr = VettDatiGiorno(ik).IndicatoreMM
            ' The range is made symmetric around zero in the same way as for ROC and MACD.
            If Math.Abs(maxind) > Math.Abs(minind) Then minind = -Math.Abs(maxind) Else maxind = Math.Abs(minind)
            scalayi = maxind * 2 / hind

            '-----------   17/01/05 (V 16 b7)
            If ParametriATT.AttivazioneTSSec And GraficoAvanzato.TSSecondarioPlot Then         'SE VISUALIZZARE TS SECONDARIO:
                start = ParametriATT.GGPistaC     'N max gg consecutivi (episodi da non considerare) :
                If start < ParametriATT.GGMediaPistaC Then start = ParametriATT.GGMediaPistaC
                flag = 0
                For i = 2 To numval
                    If i <= start Then VettDatiGiorno(i).SegnaliTS = -1 : GoTo 9996
                    If (VettDatiGiorno(i - 1).Indicatore < VettDatiGiorno(i - 1).IndicatoreMM) And (VettDatiGiorno(i).Indicatore > VettDatiGiorno(i).IndicatoreMM) Then
                        If Math.Abs(VettDatiGiorno(i).IndicatoreMM) >= ParametriATT.TSSecSogliaPercPC / 100 * maxind Then
                            VettDatiGiorno(i).SegnaliTS = VettDatiGiorno(i).SegnaliTS + 10000 : flag = 1
                        End If
                    ElseIf (VettDatiGiorno(i - 1).Indicatore > VettDatiGiorno(i - 1).IndicatoreMM) And (VettDatiGiorno(i).Indicatore < VettDatiGiorno(i).IndicatoreMM) AndAlso (flag = 1 _
                        Or flag = 1 And (Math.Abs(VettDatiGiorno(i).IndicatoreMM) >= ParametriATT.TSSecSogliaPercPC / 100 * maxind)) Then
                        VettDatiGiorno(i).SegnaliTS = VettDatiGiorno(i).SegnaliTS + 20000 : flag = 0
                    End If
9996:           Next i
            End If

        ElseIf combo1.SelectedIndex = 4 Then    'STOCHASTIC
            tind = 5
            stitolog = stitolog & ",   Stocastico base " & Trim(Str(ParametriATT.GGBaseStocastico)) & "g + Media Mobile a " & Trim(Str(ParametriATT.GGMediaStocastico)) & "g"
            ' The raw stochastic in MediaM1 places today's close within the highest and lowest
            ' close of the GGBaseStocastico days ending at day i. Only closes are used, not highs
            ' and lows. With a maximum of 120, a minimum of 100 and a close of 115, the result is
            ' 75.
            For i = 1 To numval
                If i > ParametriATT.GGBaseStocastico Then
                    massimo = 0
                    ' The minimum starts at 10000000 and the maximum at 0, so each is replaced by
                    ' the first close in the window that is below or above it.
                    minimo = 10000000
                    For p = 1 To ParametriATT.GGBaseStocastico
                        If VettDatiGiorno(i - ParametriATT.GGBaseStocastico + p).Chiusura > massimo Then massimo = VettDatiGiorno(i - ParametriATT.GGBaseStocastico + p).Chiusura
                        If VettDatiGiorno(i - ParametriATT.GGBaseStocastico + p).Chiusura < minimo Then minimo = VettDatiGiorno(i - ParametriATT.GGBaseStocastico + p).Chiusura
                    Next p
                    If (massimo - minimo) <> 0 Then
                        VettDatiGiorno(i).MediaM1 = 100 * (VettDatiGiorno(i).Chiusura - minimo) / (massimo - minimo)
                    Else
                        ' A flat window would divide by zero, so the previous day's value is
                        ' carried forward instead.
                        VettDatiGiorno(i).MediaM1 = VettDatiGiorno(i - 1).MediaM1
                    End If
                Else
                    ' Warm-up days are neutral at 50.
                    VettDatiGiorno(i).MediaM1 = 50
                End If
            Next i
            ' Indicatore smooths the raw value over 3 days: it is seeded on day 3 with the mean of
            ' days 1..3, then uses weight 0.5, which equals 2 / (3 + 1).
            For i = 1 To numval
                If i > 2 Then
                    If i = 3 Then
                        prec = 0
                        For p = 1 To 3
                            prec = prec + VettDatiGiorno(p).MediaM1
                        Next p
                        prec = prec / 3
                        VettDatiGiorno(i).Indicatore = prec
                    Else
                        prec = 0.5!
                        VettDatiGiorno(i).Indicatore = prec * VettDatiGiorno(i).MediaM1 + (1 - prec) * VettDatiGiorno(i - 1).Indicatore
                    End If
                Else
                    VettDatiGiorno(i).Indicatore = VettDatiGiorno(1).MediaM1
                End If
            Next i
            indpr = VettDatiGiorno(ik).Indicatore
            ' Like RSI, the range is fixed at 0..100, so there is no scan.
            minind = 0 : maxind = 100
            scalayi = (maxind - minind) / hind
            For i = 1 To numval
                If i > (ParametriATT.GGMediaStocastico - 1) Then
                    If i = ParametriATT.GGMediaStocastico Then
                        prec = 0
                        For p = 1 To ParametriATT.GGMediaStocastico
                            prec = prec + VettDatiGiorno(p).Indicatore
                        Next p
                        prec = prec / ParametriATT.GGMediaStocastico
                        VettDatiGiorno(i).IndicatoreMM = prec
                    Else
                        prec = 2 / (ParametriATT.GGMediaStocastico + 1)
                        VettDatiGiorno(i).IndicatoreMM = prec * VettDatiGiorno(i).Indicatore + (1 - prec) * VettDatiGiorno(i - 1).IndicatoreMM
                    End If
                Else
                    VettDatiGiorno(i).IndicatoreMM = VettDatiGiorno(1).Indicatore
                End If
            Next i
            mmipr = VettDatiGiorno(ik).IndicatoreMM

            '-----------   17/01/05 (V 16 b7)
            If ParametriATT.AttivazioneTSSec And GraficoAvanzato.TSSecondarioPlot Then         'SE VISUALIZZARE TS SECONDARIO:
                start = ParametriATT.GGBaseStocastico     'N max gg consecutivi (episodi da non considerare) :
                If start < ParametriATT.GGMediaStocastico Then start = ParametriATT.GGMediaStocastico
                flag = 0
                For i = 2 To numval
                    If i <= start Then VettDatiGiorno(i).SegnaliTS = -1 : GoTo 9995
                    If (VettDatiGiorno(i - 1).Indicatore < VettDatiGiorno(i - 1).IndicatoreMM) And (VettDatiGiorno(i).Indicatore > VettDatiGiorno(i).IndicatoreMM) Then
                        ' The zone test uses the same 50-centred bands as RSI, with the
                        ' stochastic's own percentage.
                        If Math.Abs(VettDatiGiorno(i).IndicatoreMM) >= 50 + ParametriATT.TSSecSogliaPercStocastico / 100 * 50 Or Math.Abs(VettDatiGiorno(i).Indicatore) <= 50 - ParametriATT.TSSecSogliaPercStocastico / 100 * 50 Then
                            VettDatiGiorno(i).SegnaliTS = VettDatiGiorno(i).SegnaliTS + 100000 : flag = 1
                        End If
                    ElseIf (VettDatiGiorno(i - 1).Indicatore > VettDatiGiorno(i - 1).IndicatoreMM) And (VettDatiGiorno(i).Indicatore < VettDatiGiorno(i).IndicatoreMM) AndAlso (flag = 1 _
                        Or flag = 1 And (Math.Abs(VettDatiGiorno(i).IndicatoreMM) >= 50 + ParametriATT.TSSecSogliaPercStocastico / 100 * 50 Or Math.Abs(VettDatiGiorno(i).Indicatore) <= 50 - ParametriATT.TSSecSogliaPercStocastico / 100 * 50)) Then
                        VettDatiGiorno(i).SegnaliTS = VettDatiGiorno(i).SegnaliTS + 200000 : flag = 0
                    End If
9995:           Next i
            End If

        ElseIf combo1.SelectedIndex = 5 Then     'OBV
            tind = 6
            stitolog = stitolog & ",   OBV + Media Mobile a " & Trim(Str(ParametriATT.GGMediaOBV)) & "g"
            ' The running total adds the day's volume, in millions, with the sign of the close
            ' change. For example, a rise on 2,500,000 shares adds 2.5. An unchanged close keeps
            ' yesterday's total, and day 1 starts at 0.
            For i = 1 To numval
                If i > 1 Then
                    If Math.Abs(VettDatiGiorno(i).Chiusura - VettDatiGiorno(i - 1).Chiusura) <> 0 Then
                        ' Dividing the change by its absolute value gives +1 or -1. The preceding
                        ' test keeps that divisor from being zero.
                        VettDatiGiorno(i).Indicatore = VettDatiGiorno(i - 1).Indicatore + (VettDatiGiorno(i).Chiusura - VettDatiGiorno(i - 1).Chiusura) / Math.Abs(VettDatiGiorno(i).Chiusura - VettDatiGiorno(i - 1).Chiusura) * (VettDatiGiorno(i).Volume / 1000000)
                    Else
                        VettDatiGiorno(i).Indicatore = VettDatiGiorno(i - 1).Indicatore
                    End If
                Else
                    VettDatiGiorno(i).Indicatore = 0
                End If
                If i >= (numval - numval2) Then
                    If VettDatiGiorno(i).Indicatore < minind And VettDatiGiorno(i).Indicatore <> 0 Then minind = VettDatiGiorno(i).Indicatore
                    If VettDatiGiorno(i).Indicatore > maxind Then maxind = VettDatiGiorno(i).Indicatore
                End If
            Next i
            For i = 1 To numval
                If i > (ParametriATT.GGMediaOBV - 1) Then
                    If i = ParametriATT.GGMediaOBV Then
                        prec = 0
                        For p = 1 To ParametriATT.GGMediaOBV
                            prec = prec + VettDatiGiorno(p).Indicatore
                        Next p
                        prec = prec / ParametriATT.GGMediaOBV
                        VettDatiGiorno(i).IndicatoreMM = prec
                    Else
                        prec = 2 / (ParametriATT.GGMediaOBV + 1)
                        VettDatiGiorno(i).IndicatoreMM = prec * VettDatiGiorno(i).Indicatore + (1 - prec) * VettDatiGiorno(i - 1).IndicatoreMM
                    End If
                Else
                    VettDatiGiorno(i).IndicatoreMM = VettDatiGiorno(1).Indicatore
                End If
                If i >= (numval - numval2) Then
                    If VettDatiGiorno(i).IndicatoreMM < minind And VettDatiGiorno(i).IndicatoreMM <> 0 Then minind = VettDatiGiorno(i).IndicatoreMM
                    If VettDatiGiorno(i).IndicatoreMM > maxind Then maxind = VettDatiGiorno(i).IndicatoreMM
                End If
            Next i
            If minind = 1000000000.0! And maxind = 0 Then maxind = 5 : minind = -5
            indpr = VettDatiGiorno(ik).Indicatore
            mmipr = VettDatiGiorno(ik).IndicatoreMM
            ' Unlike ROC, MACD and the cyclical track, this range is not made symmetric: it spans
            ' from the scanned minimum to the scanned maximum.
            scalayi = (maxind - minind) / hind

            '-----------   17/01/05 (V 16 b7)
            If ParametriATT.AttivazioneTSSec And GraficoAvanzato.TSSecondarioPlot Then         'SE VISUALIZZARE TS SECONDARIO:
                ' There is no base window here, so only the average's period delays signals.
                start = 1     'N max gg consecutivi (episodi da non considerare) :
                If start < ParametriATT.GGMediaOBV Then start = ParametriATT.GGMediaOBV
                flag = 0
                For i = 2 To numval
                    If i <= start Then VettDatiGiorno(i).SegnaliTS = -1 : GoTo 9994
                    If (VettDatiGiorno(i - 1).Indicatore < VettDatiGiorno(i - 1).IndicatoreMM) And (VettDatiGiorno(i).Indicatore > VettDatiGiorno(i).IndicatoreMM) Then
                        If Math.Abs(VettDatiGiorno(i).IndicatoreMM) >= ParametriATT.TSSecSogliaPercOBV / 100 * maxind Then
                            VettDatiGiorno(i).SegnaliTS = VettDatiGiorno(i).SegnaliTS + 1000000 : flag = 1
                        End If
                    ElseIf (VettDatiGiorno(i - 1).Indicatore > VettDatiGiorno(i - 1).IndicatoreMM) And (VettDatiGiorno(i).Indicatore < VettDatiGiorno(i).IndicatoreMM) AndAlso (flag = 1 _
                        Or flag = 1 And (Math.Abs(VettDatiGiorno(i).IndicatoreMM) >= ParametriATT.TSSecSogliaPercOBV / 100 * maxind)) Then
                        VettDatiGiorno(i).SegnaliTS = VettDatiGiorno(i).SegnaliTS + 2000000 : flag = 0
                    End If
9994:           Next i
            End If


        ElseIf combo1.SelectedIndex = 6 Then    'VOLATILITA
            tind = 7
            stitolog = stitolog & ",   Volatilità base " & Trim(Str(ParametriATT.GGBaseVolatilita)) & "g + Media Mobile a " & Trim(Str(ParametriATT.GGMediaVolatilita)) & "g"
            ' MediaM1 is the rolling mean of Differenza over the GGBaseVolatilita days ending at
            ' day i. Earlier days copy day 1's Differenza.
            For i = 1 To numval
                If i > (ParametriATT.GGBaseVolatilita - 1) Then
                    prec = 0
                    For p = (i - ParametriATT.GGBaseVolatilita + 1) To i
                        prec = prec + VettDatiGiorno(p).Differenza
                    Next p
                    prec = prec / ParametriATT.GGBaseVolatilita
                    VettDatiGiorno(i).MediaM1 = prec
                Else
                    VettDatiGiorno(i).MediaM1 = VettDatiGiorno(1).Differenza
                End If
            Next i
            For i = 1 To numval
                If i > (ParametriATT.GGBaseVolatilita - 1) Then
                    prec = 0
                    For p = (i - ParametriATT.GGBaseVolatilita + 1) To i
                        ' Each day's Differenza is compared with that same day's rolling mean in
                        ' MediaM1, not with day i's mean.
                        prec = prec + (VettDatiGiorno(p).Differenza - VettDatiGiorno(p).MediaM1) ^ 2
                    Next p
                    ' The sum is divided by N, not N - 1, so this is a population variance.
                    prec = prec / (ParametriATT.GGBaseVolatilita - 0)
                    ' The daily deviation is annualised by the square root of 252. For example, a
                    ' variance of 0.04 gives 0.2 * 15.87 ≈ 3.17.
                    VettDatiGiorno(i).Indicatore = Math.Sqrt(prec) * Math.Sqrt(252)
                Else
                    ' Warm-up days show the rolling-mean value, which is day 1's Differenza.
                    VettDatiGiorno(i).Indicatore = VettDatiGiorno(i).MediaM1
                End If
                If i >= (numval - numval2) Then
                    If VettDatiGiorno(i).Indicatore < minind And VettDatiGiorno(i).Indicatore <> 0 Then minind = VettDatiGiorno(i).Indicatore
                    If VettDatiGiorno(i).Indicatore > maxind Then maxind = VettDatiGiorno(i).Indicatore
                End If
            Next i
            For i = 1 To numval
                If i > (ParametriATT.GGMediaVolatilita - 1) Then
                    If i = ParametriATT.GGMediaVolatilita Then
                        prec = 0
                        For p = 1 To ParametriATT.GGMediaVolatilita
                            prec = prec + VettDatiGiorno(p).Indicatore
                        Next p
                        prec = prec / ParametriATT.GGMediaVolatilita
                        VettDatiGiorno(i).IndicatoreMM = prec
                    Else
                        prec = 2 / (ParametriATT.GGMediaVolatilita + 1)
                        VettDatiGiorno(i).IndicatoreMM = prec * VettDatiGiorno(i).Indicatore + (1 - prec) * VettDatiGiorno(i - 1).IndicatoreMM
                    End If
                Else
                    VettDatiGiorno(i).IndicatoreMM = VettDatiGiorno(1).Indicatore
                End If
                If i >= (numval - numval2) Then
                    If VettDatiGiorno(i).IndicatoreMM < minind And VettDatiGiorno(i).IndicatoreMM <> 0 Then minind = VettDatiGiorno(i).IndicatoreMM
                    If VettDatiGiorno(i).IndicatoreMM > maxind Then maxind = VettDatiGiorno(i).IndicatoreMM
                End If
            Next i
            If minind = 1000000000.0! And maxind = 0 Then maxind = 5 : minind = -5
            indpr = VettDatiGiorno(ik).Indicatore
            mmipr = VettDatiGiorno(ik).IndicatoreMM
            scalayi = (maxind - minind) / hind
            '-----------   17/01/05 (V 16 b7)
            If ParametriATT.AttivazioneTSSec And GraficoAvanzato.TSSecondarioPlot Then         'SE VISUALIZZARE TS SECONDARIO:
                start = ParametriATT.GGBaseVolatilita     'N max gg consecutivi (episodi da non considerare) :
                If start < ParametriATT.GGMediaVolatilita Then start = ParametriATT.GGMediaVolatilita
                flag = 0
                For i = 2 To numval
                    If i <= start Then VettDatiGiorno(i).SegnaliTS = -1 : GoTo 9993
                    If (VettDatiGiorno(i - 1).Indicatore < VettDatiGiorno(i - 1).IndicatoreMM) And (VettDatiGiorno(i).Indicatore > VettDatiGiorno(i).IndicatoreMM) Then
                        If Math.Abs(VettDatiGiorno(i).IndicatoreMM) >= ParametriATT.TSSecSogliaPercVolatilita / 100 * maxind Then
                            VettDatiGiorno(i).SegnaliTS = VettDatiGiorno(i).SegnaliTS + 10000000 : flag = 1
                        End If
                    ElseIf (VettDatiGiorno(i - 1).Indicatore > VettDatiGiorno(i - 1).IndicatoreMM) And (VettDatiGiorno(i).Indicatore < VettDatiGiorno(i).IndicatoreMM) AndAlso (flag = 1 _
                        Or flag = 1 And (Math.Abs(VettDatiGiorno(i).IndicatoreMM) >= ParametriATT.TSSecSogliaPercVolatilita / 100 * maxind)) Then
                        VettDatiGiorno(i).SegnaliTS = VettDatiGiorno(i).SegnaliTS + 20000000 : flag = 0
                    End If
9993:           Next i
            End If

        ElseIf combo1.SelectedIndex = 7 Then ' ADX
            tind = 8
            stitolog = stitolog & ",   ADX base " & Trim(Str(ParametriATT.GGBaseADX)) & "g + Media Mobile a " & Trim(Str(ParametriATT.GGMediaADX)) & "g"
            For i = 1 To numval
                If i <> 1 Then
                    ' The day's move is the change in high, unless the change in low is larger in
                    ' magnitude. A positive move goes to MediaM1 and any other move, including
                    ' zero, goes to MediaM2 as a magnitude.
                    prec = VettDatiGiorno(i).Massimo - VettDatiGiorno(i - 1).Massimo
                    If Math.Abs(VettDatiGiorno(i).Minimo - VettDatiGiorno(i - 1).Minimo) > Math.Abs(prec) Then prec = VettDatiGiorno(i).Minimo - VettDatiGiorno(i - 1).Minimo
                    If prec > 0 Then
                        'mm1
                        VettDatiGiorno(i).MediaM1 = Math.Abs(prec)
                        VettDatiGiorno(i).MediaM2 = 0
                    Else
                        'mm2
                        VettDatiGiorno(i).MediaM2 = Math.Abs(prec)
                        VettDatiGiorno(i).MediaM1 = 0
                    End If
                    ' MediaM3 becomes the true range: the largest of high - low, |high - previous
                    ' close| and |low - previous close|. With high 12, low 10 and previous close
                    ' 9, it is max(2, 3, 1) = 3.
                    VettDatiGiorno(i).MediaM3 = Math.Abs(VettDatiGiorno(i).Massimo - VettDatiGiorno(i).Minimo)
                    If Math.Abs(VettDatiGiorno(i).Massimo - VettDatiGiorno(i - 1).Chiusura) > VettDatiGiorno(i).MediaM3 Then
                        VettDatiGiorno(i).MediaM3 = Math.Abs(VettDatiGiorno(i).Massimo - VettDatiGiorno(i - 1).Chiusura)
                    End If
                    If Math.Abs(VettDatiGiorno(i).Minimo - VettDatiGiorno(i - 1).Chiusura) > VettDatiGiorno(i).MediaM3 Then
                        VettDatiGiorno(i).MediaM3 = Math.Abs(VettDatiGiorno(i).Minimo - VettDatiGiorno(i - 1).Chiusura)
                    End If
                Else
                    VettDatiGiorno(i).MediaM1 = 0
                    VettDatiGiorno(i).MediaM2 = 0
                    VettDatiGiorno(i).MediaM3 = 0
                End If
            Next i

            For i = 1 To numval
                ' Both moves become percentages of the true range. A zero true range, including
                ' day 1's, gives 0 for both.
                If VettDatiGiorno(i).MediaM3 <> 0 Then
                    mm = VettDatiGiorno(i).MediaM1 / VettDatiGiorno(i).MediaM3 * 100
                    VettDatiGiorno(i).MediaM1 = mm
                    mm = VettDatiGiorno(i).MediaM2 / VettDatiGiorno(i).MediaM3 * 100
                    VettDatiGiorno(i).MediaM2 = mm
                Else
                    VettDatiGiorno(i).MediaM1 = 0
                    VettDatiGiorno(i).MediaM2 = 0
                End If
            Next i

            ' Each directional series is smoothed in place with the standard seed-then-EMA pattern
            ' over GGBaseADX days.
            For i = 1 To numval
                If i > (ParametriATT.GGBaseADX - 1) Then
                    If i = ParametriATT.GGBaseADX Then
                        prec = 0
                        For p = 1 To ParametriATT.GGBaseADX
                            prec = prec + VettDatiGiorno(p).MediaM1
                        Next p
                        prec = prec / ParametriATT.GGBaseADX
                        VettDatiGiorno(i).MediaM1 = prec
                    Else
                        prec = 2 / (ParametriATT.GGBaseADX + 1)
                        VettDatiGiorno(i).MediaM1 = prec * VettDatiGiorno(i).MediaM1 + (1 - prec) * VettDatiGiorno(i - 1).MediaM1
                    End If
                Else
                    VettDatiGiorno(i).MediaM1 = VettDatiGiorno(1).MediaM1
                End If
            Next i

            For i = 1 To numval
                If i > (ParametriATT.GGBaseADX - 1) Then
                    If i = ParametriATT.GGBaseADX Then
                        prec = 0
                        For p = 1 To ParametriATT.GGBaseADX
                            prec = prec + VettDatiGiorno(p).MediaM2
                        Next p
                        prec = prec / ParametriATT.GGBaseADX
                        VettDatiGiorno(i).MediaM2 = prec
                    Else
                        prec = 2 / (ParametriATT.GGBaseADX + 1)
                        VettDatiGiorno(i).MediaM2 = prec * VettDatiGiorno(i).MediaM2 + (1 - prec) * VettDatiGiorno(i - 1).MediaM2
                    End If
                Else
                    VettDatiGiorno(i).MediaM2 = VettDatiGiorno(1).MediaM2
                End If
            Next i

            For i = 1 To numval
                a = VettDatiGiorno(i).MediaM1
                b = VettDatiGiorno(i).MediaM2
                ' The directional index is the gap between the two smoothed series as a percentage
                ' of their sum. For example, 30 and 10 give 20 / 40 * 100 = 50. Warm-up days and
                ' days where both are zero copy day 1's Indicatore.
                If i > (ParametriATT.GGBaseADX - 1) And (a + b) <> 0 Then
                    VettDatiGiorno(i).Indicatore = Math.Abs(a - b) / (a + b) * 100
                Else
                    VettDatiGiorno(i).Indicatore = VettDatiGiorno(1).Indicatore
                End If
            Next i

            ' The directional index is smoothed again over GGBaseADX days, in place in Indicatore.
            ' The range scan therefore sees the smoothed values.
            For i = 1 To numval
                If i > (ParametriATT.GGBaseADX - 1) Then
                    If i = ParametriATT.GGBaseADX Then
                        prec = 0
                        For p = 1 To ParametriATT.GGBaseADX
                            prec = prec + VettDatiGiorno(p).Indicatore
                        Next p
                        prec = prec / ParametriATT.GGBaseADX
                        VettDatiGiorno(i).Indicatore = prec
                    Else
                        prec = 2 / (ParametriATT.GGBaseADX + 1)
                        VettDatiGiorno(i).Indicatore = prec * VettDatiGiorno(i).Indicatore + (1 - prec) * VettDatiGiorno(i - 1).Indicatore
                    End If
                Else
                    VettDatiGiorno(i).Indicatore = VettDatiGiorno(1).Indicatore
                End If
                If i >= (numval - numval2) Then
                    If VettDatiGiorno(i).Indicatore < minind And VettDatiGiorno(i).Indicatore <> 0 Then minind = VettDatiGiorno(i).Indicatore
                    If VettDatiGiorno(i).Indicatore > maxind Then maxind = VettDatiGiorno(i).Indicatore
                End If
            Next i
            For i = 1 To numval
                If i > (ParametriATT.GGMediaADX - 1) Then
                    If i = ParametriATT.GGMediaADX Then
                        prec = 0
                        For p = 1 To ParametriATT.GGMediaADX
                            prec = prec + VettDatiGiorno(p).Indicatore
                        Next p
                        prec = prec / ParametriATT.GGMediaADX
                        VettDatiGiorno(i).IndicatoreMM = prec
                    Else
                        prec = 2 / (ParametriATT.GGMediaADX + 1)
                        VettDatiGiorno(i).IndicatoreMM = prec * VettDatiGiorno(i).Indicatore + (1 - prec) * VettDatiGiorno(i - 1).IndicatoreMM
                    End If
                Else
                    VettDatiGiorno(i).IndicatoreMM = VettDatiGiorno(1).Indicatore
                End If
                If i >= (numval - numval2) Then
                    If VettDatiGiorno(i).IndicatoreMM < minind And VettDatiGiorno(i).IndicatoreMM <> 0 Then minind = VettDatiGiorno(i).IndicatoreMM
                    If VettDatiGiorno(i).IndicatoreMM > maxind Then maxind = VettDatiGiorno(i).IndicatoreMM
                End If
            Next i
            If minind = 1000000000.0! And maxind = 0 Then maxind = 5 : minind = -5
            indpr = VettDatiGiorno(ik).Indicatore
            mmipr = VettDatiGiorno(ik).IndicatoreMM
            ' As with OBV, the range spans from the scanned minimum to the scanned maximum rather
            ' than being symmetric.
            scalayi = (maxind - minind) / hind

            '-----------   17/01/05 (V 16 b7)
            If ParametriATT.AttivazioneTSSec And GraficoAvanzato.TSSecondarioPlot Then         'SE VISUALIZZARE TS SECONDARIO:
                start = ParametriATT.GGBaseADX     'N max gg consecutivi (episodi da non considerare) :
                If start < ParametriATT.GGMediaADX Then start = ParametriATT.GGMediaADX
                flag = 0
                For i = 2 To numval
                    If i <= start Then VettDatiGiorno(i).SegnaliTS = -1 : GoTo 9992
                    If (VettDatiGiorno(i - 1).Indicatore < VettDatiGiorno(i - 1).IndicatoreMM) And (VettDatiGiorno(i).Indicatore > VettDatiGiorno(i).IndicatoreMM) Then
                        If Math.Abs(VettDatiGiorno(i).IndicatoreMM) >= ParametriATT.TSSecSogliaPercADX / 100 * maxind Then
                            VettDatiGiorno(i).SegnaliTS = VettDatiGiorno(i).SegnaliTS + 100000000 : flag = 1
                        End If
                    ElseIf (VettDatiGiorno(i - 1).Indicatore > VettDatiGiorno(i - 1).IndicatoreMM) And (VettDatiGiorno(i).Indicatore < VettDatiGiorno(i).IndicatoreMM) AndAlso (flag = 1 _
                        Or flag = 1 And (Math.Abs(VettDatiGiorno(i).IndicatoreMM) >= ParametriATT.TSSecSogliaPercADX / 100 * maxind)) Then
                        VettDatiGiorno(i).SegnaliTS = VettDatiGiorno(i).SegnaliTS + 200000000 : flag = 0
                    End If
9992:           Next i
            End If

        ElseIf combo1.SelectedIndex = 8 Then     'CMO
            tind = 9
            stitolog = stitolog & ",   CMO base " & Trim(Str(ParametriATT.GGBaseCMO)) & "g + Media Mobile a " & Trim(Str(ParametriATT.GGMediaCMO)) & "g"
            ' MediaM1 is a GGBaseCMO-day simple average of closes. MediaM2 uses a window three
            ' times longer: 4 and 12 days with the default.
            For i = 1 To numval
                If i > (ParametriATT.GGBaseCMO - 1) Then
                    prec = 0
                    For p = (i - ParametriATT.GGBaseCMO + 1) To i
                        prec = prec + VettDatiGiorno(p).Chiusura
                    Next p
                    prec = prec / ParametriATT.GGBaseCMO
                    VettDatiGiorno(i).MediaM1 = prec
                Else
                    VettDatiGiorno(i).MediaM1 = VettDatiGiorno(1).Chiusura
                End If
            Next i
            For i = 1 To numval
                If i > (ParametriATT.GGBaseCMO * 3 - 1) Then
                    prec = 0
                    For p = (i - ParametriATT.GGBaseCMO * 3 + 1) To i
                        prec = prec + VettDatiGiorno(p).Chiusura
                    Next p
                    prec = prec / (ParametriATT.GGBaseCMO * 3)
                    VettDatiGiorno(i).MediaM2 = prec
                Else
                    VettDatiGiorno(i).MediaM2 = VettDatiGiorno(1).Chiusura
                End If

            Next i
            ' MediaM3 is the short average's percentage gap over the long one, and Indicatore is
            ' that gap's change from the previous day. SMA keeps only rises and DEMA only falls,
            ' with the falls kept negative. Here these fields are scratch.
            For i = 5 To numval
                VettDatiGiorno(i).MediaM3 = (VettDatiGiorno(i).MediaM1 - VettDatiGiorno(i).MediaM2) / VettDatiGiorno(i).MediaM1 * 100
                VettDatiGiorno(i).Indicatore = VettDatiGiorno(i).MediaM3 - VettDatiGiorno(i - 1).MediaM3
                If VettDatiGiorno(i).MediaM3 > VettDatiGiorno(i - 1).MediaM3 Then
                    VettDatiGiorno(i).SMA = VettDatiGiorno(i).Indicatore
                Else
                    VettDatiGiorno(i).SMA = 0
                End If
                If VettDatiGiorno(i).MediaM3 < VettDatiGiorno(i - 1).MediaM3 Then
                    VettDatiGiorno(i).DEMA = VettDatiGiorno(i).Indicatore
                Else
                    VettDatiGiorno(i).DEMA = 0
                End If
                ' This is always true because the loop starts at 5. a, b and c total the rises,
                ' the falls and the absolute changes over days i-4..i, and are parked in
                ' BollingerB1, BollingerB2 and PSAR.
                If i > 4 Then
                    a = 0 : b = 0 : c = 0 : p = 0
                    Do
                        a = a + VettDatiGiorno(i - p).SMA
                        b = b + VettDatiGiorno(i - p).DEMA
                        c = c + Math.Abs(VettDatiGiorno(i - p).Indicatore)
                        p = p + 1
                    Loop While p <= 4
                    VettDatiGiorno(i).BollingerB1 = a
                    VettDatiGiorno(i).BollingerB2 = b
                    VettDatiGiorno(i).PSAR = c
                Else
                    VettDatiGiorno(i).BollingerB1 = a
                    VettDatiGiorno(i).BollingerB2 = b
                    VettDatiGiorno(i).PSAR = c
                End If
            Next i
            For i = 6 To numval
                ' Each total is updated recursively: the previous total loses a fifth and today's
                ' value is added. The rises and falls are then expressed as percentages of c.
                c = VettDatiGiorno(i - 1).PSAR - VettDatiGiorno(i - 1).PSAR / 5 + Math.Abs(VettDatiGiorno(i).Indicatore)
                If c <> 0 Then
                    a = (VettDatiGiorno(i - 1).BollingerB1 - VettDatiGiorno(i - 1).BollingerB1 / 5 + VettDatiGiorno(i).SMA) / c * 100
                    b = (VettDatiGiorno(i - 1).BollingerB2 - VettDatiGiorno(i - 1).BollingerB2 / 5 + VettDatiGiorno(i).DEMA) / c * 100
                Else
                    a = 0 : b = 0
                End If
                ' This gives an oscillator of rises minus falls. For example, with previous totals
                ' 10, -5 and 15 and a +3 change today: c = 15, a = 73.33 and b = -26.67, giving
                ' 46.67.
                VettDatiGiorno(i).IndicatoreMM = a - Math.Abs(b)
            Next i
            ' The loop starts at 6, where the oscillator in IndicatoreMM begins. Its smoothed copy
            ' replaces the short close average in MediaM1.
            For i = 6 To numval
                If i > 2 Then
                    If i = 3 Then
                        prec = 0
                        For p = 1 To 3
                            prec = prec + VettDatiGiorno(p).IndicatoreMM
                        Next p
                        prec = prec / 3
                        VettDatiGiorno(i).MediaM1 = prec
                    Else
                        prec = 0.5!
                        ' Weight 0.5 (a 3-day EMA) of the miroto line into MediaM1. This must
                        ' run before the loops below overwrite IndicatoreMM with the stochastic.
                        VettDatiGiorno(i).MediaM1 = prec * VettDatiGiorno(i).IndicatoreMM + (1 - prec) * VettDatiGiorno(i - 1).MediaM1
                    End If
                Else
                    VettDatiGiorno(i).MediaM1 = VettDatiGiorno(i).IndicatoreMM
                End If
            Next i
            ' The same 5-day close stochastic as in the stochastic branch is computed into
            ' MediaM2, replacing the long average. A flat window carries the previous day's value,
            ' and days up to 5 are 50.
            For i = 1 To numval
                If i > 5 Then
                    massimo = 0
                    minimo = 10000000
                    For p = 1 To 5
                        If VettDatiGiorno(i - 5 + p).Chiusura > massimo Then massimo = VettDatiGiorno(i - 5 + p).Chiusura
                        If VettDatiGiorno(i - 5 + p).Chiusura < minimo Then minimo = VettDatiGiorno(i - 5 + p).Chiusura
                    Next p
                    If (massimo - minimo) <> 0 Then
                        VettDatiGiorno(i).MediaM2 = 100 * (VettDatiGiorno(i).Chiusura - minimo) / (massimo - minimo)
                    Else
                        VettDatiGiorno(i).MediaM2 = VettDatiGiorno(i - 1).MediaM2
                    End If
                Else
                    VettDatiGiorno(i).MediaM2 = 50
                End If
            Next i
            ' The stochastic is smoothed twice with 3-day EMAs (weight 0.5): first into MediaM3,
            ' then into IndicatoreMM, which overwrites the oscillator.
            For i = 1 To numval
                If i > 2 Then
                    If i = 3 Then
                        prec = 0
                        For p = 1 To 3
                            prec = prec + VettDatiGiorno(p).MediaM2
                        Next p
                        prec = prec / 3
                        VettDatiGiorno(i).MediaM3 = prec
                    Else
                        prec = 0.5!
                        VettDatiGiorno(i).MediaM3 = prec * VettDatiGiorno(i).MediaM2 + (1 - prec) * VettDatiGiorno(i - 1).MediaM3
                    End If
                Else
                    VettDatiGiorno(i).MediaM3 = VettDatiGiorno(1).MediaM2
                End If
            Next i
            For i = 1 To numval
                If i > 2 Then
                    If i = 3 Then
                        prec = 0
                        For p = 1 To 3
                            prec = prec + VettDatiGiorno(p).MediaM3
                        Next p
                        prec = prec / 3
                        VettDatiGiorno(i).IndicatoreMM = prec
                    Else
                        prec = 0.5!
                        VettDatiGiorno(i).IndicatoreMM = prec * VettDatiGiorno(i).MediaM3 + (1 - prec) * VettDatiGiorno(i - 1).IndicatoreMM
                    End If
                Else
                    VettDatiGiorno(i).IndicatoreMM = VettDatiGiorno(1).MediaM3
                End If
            Next i
            For i = 6 To numval
                ' Combines miroto (weight 2) with the stochastic mapped from 0..100 to -100..100
                ' (weight 1). Miroto 40 and stochastic 80 give (80 + 60) / 3 ≈ 46.67.
                VettDatiGiorno(i).PSAR = (2 * VettDatiGiorno(i).MediaM1 + (VettDatiGiorno(i).IndicatoreMM * 2 - 100)) / 3
            Next i
            ' The combined line in PSAR is smoothed into Indicatore with weight 0.6666667, which
            ' equals 2 / (2 + 1), a 2-day EMA. Day 6 blends with day 5's Indicatore from the first
            ' CMO loop.
            For i = 6 To numval
                If i > 1 Then
                    If i = 2 Then
                        prec = 0
                        For p = 1 To 2
                            prec = prec + VettDatiGiorno(p).PSAR
                        Next p
                        prec = prec / 2
                        VettDatiGiorno(i).Indicatore = prec
                    Else
                        prec = 0.6666667!
                        VettDatiGiorno(i).Indicatore = prec * VettDatiGiorno(i).PSAR + (1 - prec) * VettDatiGiorno(i - 1).Indicatore
                    End If
                Else
                    VettDatiGiorno(i).Indicatore = VettDatiGiorno(1).PSAR
                End If
            Next i
            ' The combination stays within -100..100, so the range is fixed and scalayi is 200 /
            ' hind.
            maxind = 100 : minind = -100
            indpr = VettDatiGiorno(ik).Indicatore
            scalayi = maxind * 2 / hind
            ' The signal average is computed from day 6 onward, so days 1..5 keep the IndicatoreMM
            ' values left by the stochastic smoothing.
            For i = 6 To numval
                If i > (ParametriATT.GGMediaCMO - 1) Then
                    If i = ParametriATT.GGMediaCMO Then
                        prec = 0
                        For p = 1 To ParametriATT.GGMediaCMO
                            prec = prec + VettDatiGiorno(p).Indicatore
                        Next p
                        prec = prec / ParametriATT.GGMediaCMO
                        VettDatiGiorno(i).IndicatoreMM = prec
                    Else
                        prec = 2 / (ParametriATT.GGMediaCMO + 1)
                        VettDatiGiorno(i).IndicatoreMM = prec * VettDatiGiorno(i).Indicatore + (1 - prec) * VettDatiGiorno(i - 1).IndicatoreMM
                    End If
                Else
                    VettDatiGiorno(i).IndicatoreMM = VettDatiGiorno(1).Indicatore
                End If
            Next i
            mmipr = VettDatiGiorno(ik).IndicatoreMM

            '-----------   17/01/05 (V 16 b7)
            If ParametriATT.AttivazioneTSSec And GraficoAvanzato.TSSecondarioPlot Then         'SE VISUALIZZARE TS SECONDARIO:
                ' Signals wait for the larger of the two CMO periods.
                start = ParametriATT.GGBaseCMO     'N max gg consecutivi (episodi da non considerare) :
                If start < ParametriATT.GGMediaCMO Then start = ParametriATT.GGMediaCMO
                flag = 0
                For i = 2 To numval
                    If i <= start Then VettDatiGiorno(i).SegnaliTS = -1 : GoTo 9991
                    If (VettDatiGiorno(i - 1).Indicatore < VettDatiGiorno(i - 1).IndicatoreMM) And (VettDatiGiorno(i).Indicatore > VettDatiGiorno(i).IndicatoreMM) Then
                        ' The zone test reuses TSSecSogliaPercStocastico and the 50-centred bands
                        ' of the 0..100 branches, applied here to a line that ranges from -100 to
                        ' 100.
                        If Math.Abs(VettDatiGiorno(i).IndicatoreMM) >= 50 + ParametriATT.TSSecSogliaPercStocastico / 100 * 50 Or Math.Abs(VettDatiGiorno(i).Indicatore) <= 50 - ParametriATT.TSSecSogliaPercStocastico / 100 * 50 Then
                            VettDatiGiorno(i).SegnaliTS = VettDatiGiorno(i).SegnaliTS + 1000000000 : flag = 1
                        End If
                    ElseIf (VettDatiGiorno(i - 1).Indicatore > VettDatiGiorno(i - 1).IndicatoreMM) And (VettDatiGiorno(i).Indicatore < VettDatiGiorno(i).IndicatoreMM) AndAlso (flag = 1 _
                        Or flag = 1 And (Math.Abs(VettDatiGiorno(i).IndicatoreMM) >= 50 + ParametriATT.TSSecSogliaPercStocastico / 100 * 50 Or Math.Abs(VettDatiGiorno(i).Indicatore) <= 50 - ParametriATT.TSSecSogliaPercStocastico / 100 * 50)) Then
                        VettDatiGiorno(i).SegnaliTS = VettDatiGiorno(i).SegnaliTS + 2000000000 : flag = 0
                    End If
9991:           Next i
            End If

        End If

    End Sub


End Class
