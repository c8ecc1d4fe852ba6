' Fills the securities form with one record from the Titoli table, chosen by the record number
' held in rntitolo, and then adds a few summary values from other tables. Four queries run in turn
' on the shared connection DBConnessione2, each built in the shared cmdsql string and read through
' its own adapter and DataSet. The first copies every stored setting into the text boxes, check
' boxes and combos. The next two give the first and last Valori dates and the last closing value,
' and the fourth gives the latest DatiGenetico date. rntitolo must be set and the grid must have a
' selected row before LoadTDati is called.
Imports System.Data.OleDb


Partial Public Class f_titoli
    Inherits System.Windows.Forms.Form

    Private Sub LoadTDati()
        Dim row As DataRow
        Dim cmd As OleDbCommand
        Dim da As OleDbDataAdapter
        Dim ds As DataSet
        ' ------------------------------------------------------------------------
        Cursor.Current = Cursors.WaitCursor
        ' Saves the selected grid row index and the record number for the rest of the form.
        ' SelectedRows(0) throws if no row is selected, so callers need a selection first.
        numrigacurr = DataGridView1.SelectedRows(0).Index
        numrigacurrrn = rntitolo
        ' ------------------------------------------------------------------------
        cmd = New OleDbCommand
        cmd.Connection = DBConnessione2
        cmd.CommandType = CommandType.Text
        ' The %n placeholder and rntitolo go to SetParSQL before the text is handed to the
        ' command.
        cmdsql = "SELECT * FROM Titoli WHERE RN=%n "
        SetParSQL(cmdsql, CStr(rntitolo))
        cmd.CommandText = cmdsql
        da = New OleDbDataAdapter()
        da.SelectCommand = cmd
        ds = New DataSet
        da.Fill(ds)
        ' ------------------------------------------------------------------------
        If ds.Tables(0).Rows.Count > 0 Then
            TabControl1.Enabled = True
            elimina.Enabled = True
            apriyahoo.Enabled = True
            For Each row In ds.Tables(0).Rows
                ' -----------------------------------------------------------------
                l_prop.Text = Trim(ChkDBNull(row("Nome")))
                t_nome.Text = Trim(ChkDBNull(row("Nome")))
                combo1.Text = Trim(ChkDBNull(row("Tipo")))
                combo2.Text = Trim(ChkDBNull(row("Paniere")))
                c_commento.Text = Trim(ChkDBNull(row("Commento")))
                t_ticker1.Text = Trim(ChkDBNull(row("Ticker1")))
                t_ticker2.Text = Trim(ChkDBNull(row("Ticker2")))
                t_ticker3.Text = Trim(ChkDBNull(row("Ticker3")))
                t_ticker4.Text = Trim(ChkDBNull(row("Ticker4")))
                t_ticker5.Text = Trim(ChkDBNull(row("Ticker5")))
                t_ticker6.Text = Trim(ChkDBNull(row("Ticker6")))
                ' -----------------------------------------------------------------
                t_ggmm1.Text = Trim(Str(row("GGMediaM1")))
                ' Abs turns a stored flag into a CheckState number. -1 gives 1 (Checked) and 0
                ' gives 0 (Unchecked).
                ck_mm1.CheckState = Math.Abs(Val(row("AttivazioneMM1")))
                t_ggmm2.Text = Trim(Str(row("GGMediaM2")))
                ck_mm2.CheckState = Math.Abs(Val(row("AttivazioneMM2")))
                t_ggmm3.Text = Trim(Str(row("GGMediaM3")))
                ck_mm3.CheckState = Math.Abs(Val(row("AttivazioneMM3")))
                ' -----------------------------------------------------------------
                t_ggvol.Text = Trim(Str(row("GGMediaVolume")))
                ' -----------------------------------------------------------------
                t_ggrsi.Text = Trim(Str(row("GGBaseRSI")))
                t_ggmmrsi.Text = Trim(Str(row("GGMediaMRSI")))
                t_ggroc.Text = Trim(Str(row("GGBaseROC")))
                t_ggmmroc.Text = Trim(Str(row("GGMediaMROC")))
                t_ggmmmacd.Text = Trim(Str(row("GGMediaMMACD")))
                t_ggpc.Text = Trim(Str(row("GGPistaC")))
                t_ggmmpc.Text = Trim(Str(row("GGMediaPistaC")))
                t_ggsto.Text = Trim(Str(row("GGBaseStocastico")))
                t_ggmmsto.Text = Trim(Str(row("GGMediaStocastico")))
                t_ggmmobv.Text = Trim(Str(row("GGMediaOBV")))
                t_ggvs.Text = Trim(Str(row("GGBaseVolatilita")))
                t_ggmmvs.Text = Trim(Str(row("GGMediaVolatilita")))
                t_ggadx.Text = Trim(Str(row("GGBaseADX")))
                t_ggmmadx.Text = Trim(Str(row("GGMediaADX")))
                ' -----------------------------------------------------------------
                ch_AttivaTSPR.CheckState = Math.Abs(Val(row("AttivazioneTSPr")))
                t_tsprggmm1.Text = Trim(Str(row("TSPrGGMediaM1")))
                t_tsprggmm2.Text = Trim(Str(row("TSPrGGMediaM2")))
                ch_AttivaTSSEC.CheckState = Math.Abs(Val(row("AttivazioneTSSec")))
                ch_AttivaTSVol.CheckState = Math.Abs(Val(row("AttivazioneTSVol")))
                t_sogliarsi.Text = Trim(Str(row("TSSecSogliaPercRSI")))
                t_sogliaroc.Text = Trim(Str(row("TSSecSogliaPercROC")))
                t_sogliamacd.Text = Trim(Str(row("TSSecSogliaPercMACD")))
                t_sogliapc.Text = Trim(Str(row("TSSecSogliaPercPC")))
                t_sogliasto.Text = Trim(Str(row("TSSecSogliaPercStocastico")))
                t_sogliaobv.Text = Trim(Str(row("TSSecSogliaPercOBV")))
                t_sogliavol.Text = Trim(Str(row("TSSecSogliaPercVolatilita")))
                t_sogliaadx.Text = Trim(Str(row("TSSecSogliaPercADX")))
                ' -----------------------------------------------------------------
                ck_stoploss.CheckState = Math.Abs(Val(row("AllarmeSL")))
                ck_takeprofit.CheckState = Math.Abs(Val(row("AllarmeTP")))
                ck_ptlrialzo.CheckState = Math.Abs(Val(row("AllarmePerfUp")))
                ck_ptlribasso.CheckState = Math.Abs(Val(row("AllarmePerfDown")))
                ck_tsprimario.CheckState = Math.Abs(Val(row("AllarmeTSPr")))
                ck_tssecondario.CheckState = Math.Abs(Val(row("AllarmeTSSec")))
                combo3.Text = Trim(ChkDBNull(row("PreferenzaTS")))
                ck_trading.CheckState = Math.Abs(Val(row("FlagTrading")))
                ' -----------------------------------------------------------------
                t_note1.Text = Trim(ChkDBNull(row("NoteBreve")))
                t_note2.Text = Trim(ChkDBNull(row("NoteLungo")))
                c_note1.Text = Trim(ChkDBNull(row("OperativitaBreve")))
                c_note2.Text = Trim(ChkDBNull(row("OperativitaLungo")))


                ' -----------------------------------------------------------------
                t_ggbb.Text = Trim(Str(row("GGBaseBollinger")))
                t_ndevstd.Text = Trim(Str(row("NSTDDEVBollinger")))
                combo4.Text = Trim(ChkDBNull(row("Aux1")))
                ' -----------------------------------------------------------------
                ch_metastock.CheckState = Math.Abs(Val(row("TipoMetastock")))
                l_filemetastock.Text = Trim(ChkDBNull(row("FileMetastock")))
                ' -----------------------------------------------------------------
                ck_trailstoploss.CheckState = Math.Abs(Val(row("AllarmeTSL")))
                ' Columns from here on are checked for DBNull first and get a fixed default text
                ' when empty. Format rounds to the given pattern, so 2.36 becomes "2.4" under
                ' "0.0".
                If IsDBNull(row("TSLSoglia")) Then
                    t_tslsoglia.Text = "0.0"
                Else
                    t_tslsoglia.Text = Trim(Format(row("TSLSoglia"), "0.0"))
                End If
                If IsDBNull(row("TSLNumGG")) Then
                    t_tslnumgg.Text = "0"
                Else
                    t_tslnumgg.Text = Trim(Format(row("TSLNumGG"), "0"))
                End If
                ' -----------------------------------------------------------------
                t_isin.Text = Trim(ChkDBNull(row("TickerIsin")))
                ' With no currency record, the box shows "0", and GetNameTitolo below is called
                ' with 0.
                If IsDBNull(row("RNValuta")) Then
                    t_rnvaluta.Text = "0"
                Else
                    t_rnvaluta.Text = Trim(Format(row("RNValuta"), "0"))
                End If
                ' The label is driven by the text just written, so it always matches the record
                ' number shown in the box.
                t_Titolo1.Text = GetNameTitolo(Val(t_rnvaluta.Text))
                If IsDBNull(row("RNBenchmark")) Then
                    t_rnbenchmark.Text = "0"
                Else
                    t_rnbenchmark.Text = Trim(Format(row("RNBenchmark"), "0"))
                End If
                t_Titolo2.Text = GetNameTitolo(Val(t_rnbenchmark.Text))

                ' Relative-strength flag and period. A missing period shows as "0".
                ch_AttivaFR.CheckState = Math.Abs(Val(row("CalcolaFR")))
                If IsDBNull(row("GGForzaRelativa")) Then
                    t_ggfr.Text = "0"
                Else
                    t_ggfr.Text = Trim(Format(row("GGForzaRelativa"), "0"))
                End If
                ' -----------------------------------------------------------------
                Combo5.Text = Trim(ChkDBNull(row("Valuta")))
                t_mercato.Text = Trim(ChkDBNull(row("Mercato")))
                t_emittente.Text = Trim(ChkDBNull(row("Emittente")))
                ' A missing maturity puts a fixed default date into the picker rather than leaving
                ' it unchanged.
                If IsDBNull(row("Scadenza")) Then
                    t_dtscad.Value = #1/1/2100#
                Else
                    t_dtscad.Value = row("Scadenza")
                End If
                If IsDBNull(row("LottoMin")) Then
                    t_lottominimo.Text = "0"
                Else
                    t_lottominimo.Text = Trim(Format(row("LottoMin"), "0"))
                End If
                ' Coupon is shown with four decimals and yield with three. Both fall back to "0.0"
                ' when empty.
                If IsDBNull(row("Cedola")) Then
                    t_cedola.Text = "0.0"
                Else
                    t_cedola.Text = Trim(Format(row("Cedola"), "0.0000"))
                End If
                If IsDBNull(row("Rendimento")) Then
                    t_rendimento.Text = "0.0"
                Else
                    t_rendimento.Text = Trim(Format(row("Rendimento"), "0.000"))
                End If
                t_rating.Text = Trim(ChkDBNull(row("Rating")))
                t_paese.Text = Trim(ChkDBNull(row("Paese")))
                t_tickerbloomberg.Text = Trim(ChkDBNull(row("TickerBloomberg")))
                ' -----------------------------------------------------------------
                If IsDBNull(row("GGBaseCMO")) Then
                    t_ggcmo.Text = "4"
                Else
                    t_ggcmo.Text = Trim(Format(row("GGBaseCMO"), "0"))
                End If
                If IsDBNull(row("GGMediaCMO")) Then
                    t_ggmmcmo.Text = "3"
                Else
                    t_ggmmcmo.Text = Trim(Format(row("GGMediaCMO"), "0"))
                End If

            Next
        End If
        '
        ds = Nothing
        da = Nothing
        cmd = Nothing
        '
        cmd = New OleDbCommand
        cmd.Connection = DBConnessione2
        cmd.CommandType = CommandType.Text
        ' Ascending order with TOP 1 returns the earliest Valori row for this security. Its Data
        ' goes into l_data1.
        cmdsql = "SELECT TOP 1 Data, Chiusura FROM Valori WHERE RNTitolo=%n ORDER BY Data "
        SetParSQL(cmdsql, CStr(rntitolo))
        cmd.CommandText = cmdsql
        da = New OleDbDataAdapter()
        da.SelectCommand = cmd
        ds = New DataSet
        da.Fill(ds)
        ' With no price rows, l_data1 keeps whatever text it had before this call.
        If ds.Tables(0).Rows.Count > 0 Then
            l_data1.Text = ds.Tables(0).Rows(0).Item(0).ToString
        End If
        '
        ds = Nothing
        da = Nothing
        cmd = Nothing
        '
        cmd = New OleDbCommand
        cmd.Connection = DBConnessione2
        cmd.CommandType = CommandType.Text
        ' Descending order with TOP 1 returns the latest row instead. Its date and Chiusura fill
        ' the two labels.
        cmdsql = "SELECT TOP 1 Data, Chiusura FROM Valori WHERE RNTitolo=%n ORDER BY Data DESC "
        SetParSQL(cmdsql, CStr(rntitolo))
        cmd.CommandText = cmdsql
        da = New OleDbDataAdapter()
        da.SelectCommand = cmd
        ds = New DataSet
        da.Fill(ds)
        If ds.Tables(0).Rows.Count > 0 Then
            ' TOP 1 leaves a single row, so Rows.Count - 1 is index 0, the same row as the first.
            l_data2.Text = ds.Tables(0).Rows(ds.Tables(0).Rows.Count - 1).Item(0).ToString
            l_ultimoval.Text = ds.Tables(0).Rows(ds.Tables(0).Rows.Count - 1).Item(1).ToString
        End If

        ' ------------------------------------------------------------------------
        '
        ds = Nothing
        da = Nothing
        cmd = Nothing

        '
        cmd = New OleDbCommand
        cmd.Connection = DBConnessione2
        cmd.CommandType = CommandType.Text
        ' Unlike the queries above, this one is built by concatenating the record number directly,
        ' with TipoTSPr fixed at 0.
        cmdsql = "SELECT TOP 1 DatiGenetico.DataElaborazione, DatiGenetico.RNTitolo, DatiGenetico.TipoTSPr FROM DatiGenetico "
        ' Orders by DataElaborazione descending so that the first row holds the latest elaboration
        ' date.
        cmdsql = cmdsql & "WHERE DatiGenetico.RNTitolo=" & Trim(Str(rntitolo)) & " AND DatiGenetico.TipoTSPr=" & 0 & " ORDER BY DatiGenetico.DataElaborazione DESC "
        cmd.CommandText = cmdsql
        da = New OleDbDataAdapter()
        da.SelectCommand = cmd
        ds = New DataSet
        da.Fill(ds)
        '
        If ds.Tables(0).Rows.Count > 0 Then
            l_dtalelab.Text = ds.Tables(0).Rows(0).Item(0).ToString
        Else
            l_dtalelab.Text = ""
        End If
        '
        ds = Nothing
        da = Nothing
        cmd = Nothing
        '
        Cursor.Current = Cursors.Default
        '
    End Sub


End Class
