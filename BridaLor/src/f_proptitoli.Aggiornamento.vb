Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Public Class f_proptitoli
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one UPDATE on Titoli from the fields whose apply box is ticked; unticked fields keep
    ''' their stored values. The statement is built as text and then run once on DBConnessione2.
    ''' </summary>
    Public Sub SQLUpdateTitoli(ByVal titolorn As Long)
        ' dbc is created only at the end, once the statement text is complete. It runs a single
        ' command and is then dropped.
        Dim dbc As OleDbCommand
        ' Sql holds the whole statement as it grows: the "UPDATE Titoli SET " prefix, then the
        ' "column=value, " fragments in the order of the blocks below, then the WHERE clause when
        ' there is one.
        Dim Sql As String
        ' SqlAppoggio holds one fragment at a time. Each block overwrites it with a template, has
        ' SetParSQL fill the placeholder, and appends the result to Sql.
        Dim SqlAppoggio As String
        ' WhereCond is filled and used only when titolorn is not 0.
        Dim WhereCond As String
        ' atmp is the argument array handed to SetParSQL. Every template here has exactly one
        ' placeholder, so each fragment reallocates atmp to a single element with ReDim, dropping
        ' the value left by the previous fragment.
        Dim atmp() As String
        ' tmp is an Object that takes the trimmed text of a text field before it is passed to
        ' CheckBlankSQL. Numeric and flag fragments do not use it.
        Dim tmp As Object

        ' The space after SET lets the first fragment follow directly. For example, with only
        ' ch_applica02 and ch_applica21 ticked, the text grows to "UPDATE Titoli SET
        ' Commento=<value>, GGMediaVolume=<value>, " before the final comma is cut.
        Sql = "UPDATE Titoli SET "

        ' Clearing SqlAppoggio once here, before any block, is what lets the test after the last
        ' block tell whether any fragment was built.
        SqlAppoggio = ""
        ' Each block is keyed by its own apply box, not by the control it reads. A ticked box
        ' writes the control's current content even when that content is empty or was never
        ' changed.
        If ch_applica00.Checked = True Then
            ' Text columns use a %s template, flag columns %b and number columns %n. The value put
            ' into atmp follows the same kind: cleaned text for %s, 0 or -1 for %b, and the result
            ' of Val for %n.
            SqlAppoggio = "Tipo=%s, "
            ReDim atmp(0)
            ' Tipo takes the current Text of combo1, trimmed on both sides.
            tmp = Trim(combo1.Text)
            ' Trim runs first, so leading and trailing spaces never reach the column. Every text
            ' field below goes through the same Trim, CheckBlankSQL, ClearPercent chain.
            atmp(0) = MMain.ClearPercent(MMain.CheckBlankSQL(tmp))
            ' Sql is extended with SqlAppoggio right after this call, so SetParSQL has to leave
            ' the filled-in fragment in SqlAppoggio.
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            ' Appending immediately after each SetParSQL call keeps the column order of the SET
            ' list identical to the order of the blocks in this method.
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica01.Checked = True Then
            SqlAppoggio = "Paniere=%s, "
            ReDim atmp(0)
            ' Paniere follows the same text chain as Tipo, with its value taken from combo2.
            tmp = Trim(combo2.Text)
            atmp(0) = MMain.ClearPercent(MMain.CheckBlankSQL(tmp))
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica02.Checked = True Then
            SqlAppoggio = "Commento=%s, "
            ReDim atmp(0)
            ' Commento is read from c_commento, so a multi-word comment keeps its inner spaces and
            ' loses only the outer ones.
            tmp = Trim(c_commento.Text)
            atmp(0) = MMain.ClearPercent(MMain.CheckBlankSQL(tmp))
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica03.Checked = True Then
            ' AllarmeSL and the alarm flags after it each have their own apply box and their own
            ' check box. An Indeterminate check state converts to 2, and the negation turns it
            ' into -2.
            SqlAppoggio = "AllarmeSL=%b, "
            ReDim atmp(0)
            ' CheckState.Checked converts to 1 and Unchecked to 0, so the negation gives -1 or 0,
            ' the integer values Visual Basic uses for True and False.
            atmp(0) = -Val(ck_stoploss.CheckState)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica04.Checked = True Then
            SqlAppoggio = "AllarmeTP=%b, "
            ReDim atmp(0)
            atmp(0) = -Val(ck_takeprofit.CheckState)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica05.Checked = True Then
            SqlAppoggio = "AllarmePerfUp=%b, "
            ReDim atmp(0)
            atmp(0) = -Val(ck_ptlrialzo.CheckState)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica06.Checked = True Then
            SqlAppoggio = "AllarmePerfDown=%b, "
            ReDim atmp(0)
            atmp(0) = -Val(ck_ptlribasso.CheckState)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica07.Checked = True Then
            SqlAppoggio = "AllarmeTSPr=%b, "
            ReDim atmp(0)
            atmp(0) = -Val(ck_tsprimario.CheckState)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica08.Checked = True Then
            SqlAppoggio = "AllarmeTSSec=%b, "
            ReDim atmp(0)
            atmp(0) = -Val(ck_tssecondario.CheckState)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica27.Checked = True Then
            ' TipoMetastock is written like the alarm flags, from ck_metastock, under
            ' ch_applica27.
            SqlAppoggio = "TipoMetastock=%b, "
            ReDim atmp(0)
            atmp(0) = -Val(ck_metastock.CheckState)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
            ' Clearing the Metastock flag also overwrites FileMetastock with a single space, so
            ' this form never leaves a file name on a row whose flag it turns off. This literal
            ' does not go through Trim, CheckBlankSQL or ClearPercent.
            If ck_metastock.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                ' This nested fragment is appended right after TipoMetastock, so the two columns
                ' sit side by side in the SET list. When ck_metastock is ticked, only
                ' TipoMetastock is written and FileMetastock keeps its stored value.
                SqlAppoggio = "FileMetastock=%s, "
                ReDim atmp(0)
                atmp(0) = " "
                Call MMain.SetParSQL(SqlAppoggio, atmp)
                Sql = Sql & SqlAppoggio
            End If
        End If
        If ch_applica09.Checked = True Then
            ' FlagTrading is the last flag in this group and comes from ck_trading.
            SqlAppoggio = "FlagTrading=%b, "
            ReDim atmp(0)
            atmp(0) = -Val(ck_trading.CheckState)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If

        If ch_applica10.Checked = True Then
            ' Ticker1 through Ticker6 each have their own apply box. A ticked box with an empty
            ' text field passes an empty trimmed string to CheckBlankSQL, and its result is what
            ' gets stored.
            SqlAppoggio = "Ticker1=%s, "
            ReDim atmp(0)
            tmp = Trim(t_ticker1.Text)
            atmp(0) = MMain.ClearPercent(MMain.CheckBlankSQL(tmp))
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica11.Checked = True Then
            SqlAppoggio = "Ticker2=%s, "
            ReDim atmp(0)
            tmp = Trim(t_ticker2.Text)
            atmp(0) = MMain.ClearPercent(MMain.CheckBlankSQL(tmp))
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica12.Checked = True Then
            SqlAppoggio = "Ticker3=%s, "
            ReDim atmp(0)
            tmp = Trim(t_ticker3.Text)
            atmp(0) = MMain.ClearPercent(MMain.CheckBlankSQL(tmp))
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica13.Checked = True Then
            SqlAppoggio = "Ticker4=%s, "
            ReDim atmp(0)
            tmp = Trim(t_ticker4.Text)
            atmp(0) = MMain.ClearPercent(MMain.CheckBlankSQL(tmp))
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica14.Checked = True Then
            SqlAppoggio = "Ticker5=%s, "
            ReDim atmp(0)
            tmp = Trim(t_ticker5.Text)
            atmp(0) = MMain.ClearPercent(MMain.CheckBlankSQL(tmp))
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica15.Checked = True Then
            SqlAppoggio = "Ticker6=%s, "
            ReDim atmp(0)
            tmp = Trim(t_ticker6.Text)
            atmp(0) = MMain.ClearPercent(MMain.CheckBlankSQL(tmp))
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica16.Checked = True Then
            ' Aux1 is read from combo4, a combo box rather than a text field, but goes through the
            ' same text chain.
            SqlAppoggio = "Aux1=%s, "
            ReDim atmp(0)
            tmp = Trim(combo4.Text)
            atmp(0) = MMain.ClearPercent(MMain.CheckBlankSQL(tmp))
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica17.Checked = True Then
            SqlAppoggio = "AttivazioneMM1=%b, "
            ReDim atmp(0)
            atmp(0) = -Val(ck_mm1.CheckState)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
            ' One apply box writes both the activation flag and its period. They cannot be updated
            ' separately from this form.
            SqlAppoggio = "GGMediaM1=%n, "
            ' Reallocating atmp before the second fragment drops the flag value, so the period is
            ' the only argument SetParSQL sees here.
            ReDim atmp(0)
            ' Val reads the leading number of the text and ignores the rest. "20" and "20 gg" both
            ' give 20, empty or non-numeric text gives 0, and "2,5" gives 2 because only "." is
            ' read as a decimal separator.
            atmp(0) = Val(t_ggmm1.Text)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica18.Checked = True Then
            ' MM2 and MM3 repeat the MM1 pairing: ck_mm2 with t_ggmm2 and ck_mm3 with t_ggmm3.
            ' Each pair is written together under a single apply box.
            SqlAppoggio = "AttivazioneMM2=%b, "
            ReDim atmp(0)
            atmp(0) = -Val(ck_mm2.CheckState)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
            SqlAppoggio = "GGMediaM2=%n, "
            ReDim atmp(0)
            atmp(0) = Val(t_ggmm2.Text)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica19.Checked = True Then
            SqlAppoggio = "AttivazioneMM3=%b, "
            ReDim atmp(0)
            atmp(0) = -Val(ck_mm3.CheckState)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
            SqlAppoggio = "GGMediaM3=%n, "
            ReDim atmp(0)
            atmp(0) = Val(t_ggmm3.Text)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica20.Checked = True Then
            ' Both Bollinger settings share ch_applica20. For t_ndevstd, Val gives 2.5 for "2.5"
            ' but only 2 for "2,5", so the decimal separator typed by the user changes the stored
            ' value.
            SqlAppoggio = "GGBaseBollinger=%n, "
            ReDim atmp(0)
            atmp(0) = Val(t_ggbb.Text)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
            SqlAppoggio = "NSTDDEVBollinger=%n, "
            ReDim atmp(0)
            atmp(0) = Val(t_ndevstd.Text)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica21.Checked = True Then
            SqlAppoggio = "GGMediaVolume=%n, "
            ReDim atmp(0)
            ' GGMediaVolume is the only volume setting here and has its own box, ch_applica21.
            atmp(0) = Val(t_ggvol.Text)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica22.Checked = True Then
            SqlAppoggio = "PreferenzaTS=%s, "
            ReDim atmp(0)
            ' PreferenzaTS takes the trimmed Text of combo3.
            tmp = Trim(combo3.Text)
            atmp(0) = MMain.ClearPercent(MMain.CheckBlankSQL(tmp))
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica23.Checked = True Then
            ' OperativitaBreve, NoteBreve, OperativitaLungo and NoteLungo each have a separate
            ' apply box. A note can therefore be rewritten without touching the paired operativita
            ' value, and the reverse also holds.
            SqlAppoggio = "OperativitaBreve=%s, "
            ReDim atmp(0)
            tmp = Trim(c_note1.Text)
            atmp(0) = MMain.ClearPercent(MMain.CheckBlankSQL(tmp))
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica24.Checked = True Then
            SqlAppoggio = "NoteBreve=%s, "
            ReDim atmp(0)
            tmp = Trim(t_note1.Text)
            atmp(0) = MMain.ClearPercent(MMain.CheckBlankSQL(tmp))
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica25.Checked = True Then
            SqlAppoggio = "OperativitaLungo=%s, "
            ReDim atmp(0)
            tmp = Trim(c_note2.Text)
            atmp(0) = MMain.ClearPercent(MMain.CheckBlankSQL(tmp))
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica26.Checked = True Then
            SqlAppoggio = "NoteLungo=%s, "
            ReDim atmp(0)
            tmp = Trim(t_note2.Text)
            atmp(0) = MMain.ClearPercent(MMain.CheckBlankSQL(tmp))
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If

        If ch_applica28.Checked = True Then
            ' The RSI base period and its averaging period are written together under
            ' ch_applica28, each read with Val from its own text field.
            SqlAppoggio = "GGBaseRSI=%n, "
            ReDim atmp(0)
            atmp(0) = Val(t_ggrsi.Text)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
            SqlAppoggio = "GGMediaMRSI=%n, "
            ReDim atmp(0)
            atmp(0) = Val(t_ggmmrsi.Text)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica29.Checked = True Then
            ' ROC follows the RSI pattern, with t_ggroc and t_ggmmroc written together under
            ' ch_applica29.
            SqlAppoggio = "GGBaseROC=%n, "
            ReDim atmp(0)
            atmp(0) = Val(t_ggroc.Text)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
            SqlAppoggio = "GGMediaMROC=%n, "
            ReDim atmp(0)
            atmp(0) = Val(t_ggmmroc.Text)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica30.Checked = True Then
            ' Only one MACD column, its averaging period, is set from this form.
            SqlAppoggio = "GGMediaMMACD=%n, "
            ReDim atmp(0)
            atmp(0) = Val(t_ggmmmacd.Text)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica31.Checked = True Then
            ' GGPistaC and GGMediaPistaC are written as a pair under ch_applica31.
            SqlAppoggio = "GGPistaC=%n, "
            ReDim atmp(0)
            atmp(0) = Val(t_ggpc.Text)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
            SqlAppoggio = "GGMediaPistaC=%n, "
            ReDim atmp(0)
            atmp(0) = Val(t_ggmmpc.Text)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica32.Checked = True Then
            ' The stochastic base and averaging periods share ch_applica32.
            SqlAppoggio = "GGBaseStocastico=%n, "
            ReDim atmp(0)
            atmp(0) = Val(t_ggsto.Text)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
            SqlAppoggio = "GGMediaStocastico=%n, "
            ReDim atmp(0)
            atmp(0) = Val(t_ggmmsto.Text)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica33.Checked = True Then
            ' GGMediaOBV stands alone under ch_applica33, like the MACD period.
            SqlAppoggio = "GGMediaOBV=%n, "
            ReDim atmp(0)
            atmp(0) = Val(t_ggmmobv.Text)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica34.Checked = True Then
            ' The volatility base and averaging periods share ch_applica34.
            SqlAppoggio = "GGBaseVolatilita=%n, "
            ReDim atmp(0)
            atmp(0) = Val(t_ggvs.Text)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
            SqlAppoggio = "GGMediaVolatilita=%n, "
            ReDim atmp(0)
            atmp(0) = Val(t_ggmmvs.Text)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If

        If ch_applica35.Checked = True Then
            ' The ADX base and averaging periods share ch_applica35, which is numbered after
            ' ch_applica34 but sits after a blank line in the code.
            SqlAppoggio = "GGBaseADX=%n, "
            ReDim atmp(0)
            atmp(0) = Val(t_ggadx.Text)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
            SqlAppoggio = "GGMediaADX=%n, "
            ReDim atmp(0)
            atmp(0) = Val(t_ggmmadx.Text)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica36.Checked = True Then
            ' The primary, secondary and volume trailing-stop activation flags each have their own
            ' apply box, 36, 38 and 53. This lets one be switched without rewriting the others.
            SqlAppoggio = "AttivazioneTSPr=%b, "
            ReDim atmp(0)
            atmp(0) = -Val(ch_AttivaTSPR.CheckState)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica37.Checked = True Then
            ' Both primary trailing-stop averaging periods are written together under
            ' ch_applica37, separately from the activation flag in ch_applica36.
            SqlAppoggio = "TSPrGGMediaM1=%n, "
            ReDim atmp(0)
            atmp(0) = Val(t_tsprggmm1.Text)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
            SqlAppoggio = "TSPrGGMediaM2=%n, "
            ReDim atmp(0)
            atmp(0) = Val(t_tsprggmm2.Text)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica38.Checked = True Then
            SqlAppoggio = "AttivazioneTSSec=%b, "
            ReDim atmp(0)
            atmp(0) = -Val(ch_AttivaTSSEC.CheckState)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica53.Checked = True Then
            ' ch_applica53 is tested here, between boxes 38 and 39, so AttivazioneTSVol appears
            ' between AttivazioneTSSec and the TSSecSogliaPerc columns. The order of columns in a
            ' SET list does not change the result.
            SqlAppoggio = "AttivazioneTSVol=%b, "
            ReDim atmp(0)
            atmp(0) = -Val(ch_AttivaTSVol.CheckState)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        ' One tick writes all eight TSSecSogliaPerc columns together, each from its own text box.
        ' An empty box stores 0 for that column.
        If ch_applica39.Checked = True Then
            SqlAppoggio = "TSSecSogliaPercRSI=%n, "
            ReDim atmp(0)
            atmp(0) = Val(t_sogliarsi.Text)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
            SqlAppoggio = "TSSecSogliaPercROC=%n, "
            ReDim atmp(0)
            atmp(0) = Val(t_sogliaroc.Text)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
            SqlAppoggio = "TSSecSogliaPercMACD=%n, "
            ReDim atmp(0)
            atmp(0) = Val(t_sogliamacd.Text)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
            SqlAppoggio = "TSSecSogliaPercPC=%n, "
            ReDim atmp(0)
            atmp(0) = Val(t_sogliapc.Text)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
            SqlAppoggio = "TSSecSogliaPercStocastico=%n, "
            ReDim atmp(0)
            atmp(0) = Val(t_sogliasto.Text)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
            SqlAppoggio = "TSSecSogliaPercOBV=%n, "
            ReDim atmp(0)
            atmp(0) = Val(t_sogliaobv.Text)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
            SqlAppoggio = "TSSecSogliaPercVolatilita=%n, "
            ReDim atmp(0)
            atmp(0) = Val(t_sogliavol.Text)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
            SqlAppoggio = "TSSecSogliaPercADX=%n, "
            ReDim atmp(0)
            atmp(0) = Val(t_sogliaadx.Text)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        ' The alarm flag, TSLSoglia and TSLNumGG are always written together under this single
        ' box.
        If ch_applica40.Checked = True Then
            SqlAppoggio = "AllarmeTSL=%b, "
            ReDim atmp(0)
            atmp(0) = -Val(ck_trailstoploss.CheckState)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
            SqlAppoggio = "TSLSoglia=%n, "
            ReDim atmp(0)
            ' TSLSoglia goes through Val as well. "5%" and "5 %" give 5, and "5,5" gives 5.
            atmp(0) = Val(t_tslsoglia.Text)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
            SqlAppoggio = "TSLNumGG=%n, "
            ReDim atmp(0)
            atmp(0) = Val(t_tslnumgg.Text)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If

        If ch_applica41.Checked = True Then
            ' CalcolaFR comes from ch_AttivaFR. The related RNValuta, RNBenchmark and
            ' GGForzaRelativa values are written only through their own boxes, 42 to 44.
            SqlAppoggio = "CalcolaFR=%b, "
            ReDim atmp(0)
            atmp(0) = -Val(ch_AttivaFR.CheckState)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica42.Checked = True Then
            SqlAppoggio = "RNValuta=%n, "
            ReDim atmp(0)
            ' ScegliT1 fills t_rnvaluta with the RN of the chosen security, or 0 when nothing was
            ' chosen. Either value is stored as it is.
            atmp(0) = Val(t_rnvaluta.Text)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica43.Checked = True Then
            SqlAppoggio = "RNBenchmark=%n, "
            ReDim atmp(0)
            ' t_rnbenchmark holds the RN set by ScegliT2, and Val reads it back as a number.
            atmp(0) = Val(t_rnbenchmark.Text)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica44.Checked = True Then
            SqlAppoggio = "GGForzaRelativa=%n, "
            ReDim atmp(0)
            ' GGForzaRelativa is read from t_ggfr with Val, so an empty field stores 0.
            atmp(0) = Val(t_ggfr.Text)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica45.Checked = True Then
            ' TickerIsin, Emittente, Mercato, Valuta and Paese all follow the text chain. The
            ' boxes for the last four also switch their own caption between "Si" and "No" through
            ' the handlers at the end of this file.
            SqlAppoggio = "TickerIsin=%s, "
            ReDim atmp(0)
            tmp = Trim(t_isin.Text)
            atmp(0) = MMain.ClearPercent(MMain.CheckBlankSQL(tmp))
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica46.Checked = True Then
            SqlAppoggio = "Emittente=%s, "
            ReDim atmp(0)
            tmp = Trim(t_emittente.Text)
            atmp(0) = MMain.ClearPercent(MMain.CheckBlankSQL(tmp))
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica47.Checked = True Then
            SqlAppoggio = "Mercato=%s, "
            ReDim atmp(0)
            tmp = Trim(t_mercato.Text)
            atmp(0) = MMain.ClearPercent(MMain.CheckBlankSQL(tmp))
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica48.Checked = True Then
            SqlAppoggio = "Valuta=%s, "
            ReDim atmp(0)
            ' Valuta is taken from Combo5, the only combo in this group.
            tmp = Trim(Combo5.Text)
            atmp(0) = MMain.ClearPercent(MMain.CheckBlankSQL(tmp))
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica49.Checked = True Then
            SqlAppoggio = "Paese=%s, "
            ReDim atmp(0)
            tmp = Trim(t_paese.Text)
            atmp(0) = MMain.ClearPercent(MMain.CheckBlankSQL(tmp))
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica51.Checked = True Then
            SqlAppoggio = "TickerBloomberg=%s, "
            ReDim atmp(0)
            ' TickerBloomberg is read from t_tickerbloomberg under ch_applica51.
            tmp = Trim(t_tickerbloomberg.Text)
            atmp(0) = MMain.ClearPercent(MMain.CheckBlankSQL(tmp))
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If
        If ch_applica52.Checked = True Then
            SqlAppoggio = "GGBaseCMO=%n, "
            ReDim atmp(0)
            ' The CMO base and averaging periods share ch_applica52, the last block before the
            ' statement is closed.
            atmp(0) = Val(t_ggcmo.Text)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
            SqlAppoggio = "GGMediaCMO=%n, "
            ReDim atmp(0)
            atmp(0) = Val(t_ggmmcmo.Text)
            Call MMain.SetParSQL(SqlAppoggio, atmp)
            Sql = Sql & SqlAppoggio
        End If


        ' SqlAppoggio is reset only once, before the first block, and every ticked block leaves a
        ' fragment in it. It is still empty only when no apply box was ticked, and then nothing is
        ' sent to the database.
        If SqlAppoggio = "" Then Exit Sub

        ' Every fragment ends in ", ", so the last two characters are dropped before the WHERE
        ' clause is added. For example, a 40-character statement ending in ", " is cut to 38
        ' characters.
        Sql = Mid(Sql, 1, Len(Sql) - 2)

        ' A titolorn of 0 adds no WHERE clause, so the same SET list is written to every row of
        ' Titoli. Any other value limits the update to the row whose RN equals it.
        If titolorn = 0 Then
        Else
            ' The WHERE template is filled by SetParSQL like the SET fragments. For titolorn =
            ' 125, " WHERE RN=%n " is completed with 125 as its only argument and appended after
            ' the trimmed SET list.
            WhereCond = " WHERE RN=%n "
            ReDim atmp(0)
            ' atmp is a String array, so each flag, Val result and RN assigned to it is converted
            ' to text with the current culture before SetParSQL receives it. Here 125 becomes
            ' "125".
            atmp(0) = titolorn
            Call MMain.SetParSQL(WhereCond, atmp)
            Sql = Sql & WhereCond
        End If

        ' ExecuteNonQuery needs DBConnessione2 to be open already. A failure is not caught here
        ' and reaches the caller, and the count of affected rows is not used.
        dbc = New OleDbCommand
        With dbc
            ' The command borrows the shared DBConnessione2 connection as it is. It is neither
            ' opened nor closed here.
            .Connection = DBConnessione2
            ' CommandType.Text runs the finished string as a plain SQL statement with no
            ' parameters collection, because every value is already inside the text.
            .CommandType = CommandType.Text
            .CommandText = Sql
            .ExecuteNonQuery()
        End With
        ' Setting dbc to Nothing only drops this method's reference to the command once it has
        ' run.
        dbc = Nothing
    End Sub

    ''' <summary>
    ''' Cancel closes the form without calling SQLUpdateTitoli, so this path sends nothing to
    ''' Titoli.
    ''' </summary>
    Private Sub Cancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub

    Private Sub ScegliT1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ScegliT1.Click
        ' f_scegli is shown modally, so execution waits here until it closes, and rntitolo then
        ' holds whatever that dialog left in it.
        f_scegli.ShowDialog()

        ' rntitolo is read only after the modal dialog closes. A value of 0 means no selection and
        ' clears both the shown name and the stored RN.
        If rntitolo = 0 Then
            t_Titolo1.Text = ""
            ' With Option Strict Off the integer 0 is converted to the text "0", which Val turns
            ' back into 0 when saving.
            t_rnvaluta.Text = 0
        Else
            ' GetNameTitolo turns the chosen RN into the display name for t_Titolo1. Only
            ' t_rnvaluta feeds the update, through ch_applica42.
            t_Titolo1.Text = GetNameTitolo(rntitolo)
            ' With Option Strict Off the RN is converted to text, so 125 becomes "125", which Val
            ' reads back as 125 when RNValuta is saved.
            t_rnvaluta.Text = rntitolo
        End If
    End Sub

    ''' <summary>
    ''' Works like ScegliT1 but fills the benchmark name and t_rnbenchmark, which ch_applica43
    ''' writes to RNBenchmark.
    ''' </summary>
    Private Sub ScegliT2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ScegliT2.Click
        f_scegli.ShowDialog()

        If rntitolo = 0 Then
            t_Titolo2.Text = ""
            ' The integer 0 is stored as the text "0", as in ScegliT1, so a ticked ch_applica43
            ' writes 0 to RNBenchmark.
            t_rnbenchmark.Text = 0
        Else
            ' The name shown in t_Titolo2 is for display only. The update reads the RN from
            ' t_rnbenchmark.
            t_Titolo2.Text = GetNameTitolo(rntitolo)
            t_rnbenchmark.Text = rntitolo
        End If
    End Sub

    Private Sub r_tipo_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles r_tipo.CheckedChanged
        ' c_tipo follows the r_tipo option: it is enabled while r_tipo is selected and disabled as
        ' soon as it is cleared, on every change of that option.
        If r_tipo.Checked Then
            c_tipo.Enabled = True
        Else
            c_tipo.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The caption shows the box state as "Si" or "No". Only boxes 46 to 49 have this handler.
    ''' </summary>
    Private Sub ch_applica46_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ch_applica46.CheckedChanged
        If ch_applica46.Checked = True Then
            ch_applica46.Text = "Si"
        Else
            ch_applica46.Text = "No"
        End If
    End Sub

    Private Sub ch_applica47_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ch_applica47.CheckedChanged
        ' ch_applica47 uses the same caption rule as ch_applica46. The caption is refreshed on
        ' every change, so it always matches the Checked value that SQLUpdateTitoli tests for
        ' Mercato.
        If ch_applica47.Checked = True Then
            ch_applica47.Text = "Si"
        Else
            ch_applica47.Text = "No"
        End If
    End Sub

    Private Sub ch_applica48_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ch_applica48.CheckedChanged
        ' For ch_applica48 the caption tracks whether Valuta will be written when the update runs.
        If ch_applica48.Checked = True Then
            ch_applica48.Text = "Si"
        Else
            ch_applica48.Text = "No"
        End If
    End Sub

    Private Sub ch_applica49_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ch_applica49.CheckedChanged
        ' Checked is already a Boolean, so testing it directly behaves exactly like the "= True"
        ' form used in the other three caption handlers.
        If ch_applica49.Checked Then
            ch_applica49.Text = "Si"
        Else
            ch_applica49.Text = "No"
        End If
    End Sub
End Class
