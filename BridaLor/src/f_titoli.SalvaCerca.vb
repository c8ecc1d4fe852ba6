' Part of the f_titoli form that moves one security record between the edit controls and the
' Titoli table and keeps the record grid in step. Selecting a record, by clicking the grid or
' through the f_scegli dialog, first saves the record being edited with SaveCampi, then blanks the
' controls with ClearCampi, sets the shared rntitolo key and calls LoadTDati. State passes through
' form-level fields: rntitolo names the record to load, numrigacurr and numrigacurrrn give the
' grid row and RN key being edited, and nosavedata set to -1 suppresses saving.
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.FileIO.FileSystem


Partial Public Class f_titoli
    Inherits System.Windows.Forms.Form

    ' *****************************************************
    '   FORM MAIN FUNCTIONS 
    '
    '   MODULE DETAIL:
    '   
    '       - MAIN LIBRARY
    '
    ' *****************************************************

    Private Sub ClearCampi()

        ' The wait cursor covers the blanking of the controls and is set back to the default at
        ' the end.
        Cursor.Current = Cursors.WaitCursor

        l_data1.Text = ""
        l_data2.Text = ""

        l_ultimoval.Text = ""
        l_prop.Text = ""

        t_nome.Text = ""
        combo1.Text = ""
        combo2.Text = ""
        c_commento.Text = ""

        t_ticker1.Text = ""
        t_ticker2.Text = ""
        t_ticker3.Text = ""
        t_ticker4.Text = ""
        t_ticker5.Text = ""
        t_ticker6.Text = ""

        t_ggmm1.Text = ""
        ck_mm1.CheckState = CheckState.Unchecked
        t_ggmm2.Text = ""
        ck_mm2.CheckState = CheckState.Unchecked
        t_ggmm3.Text = ""
        ck_mm3.CheckState = CheckState.Unchecked

        t_ggvol.Text = ""

        t_ggrsi.Text = ""
        t_ggmmrsi.Text = ""
        t_ggroc.Text = ""
        t_ggmmroc.Text = ""
        t_ggmmmacd.Text = ""
        t_ggpc.Text = ""
        t_ggmmpc.Text = ""
        t_ggsto.Text = ""
        t_ggmmsto.Text = ""
        t_ggmmobv.Text = ""
        t_ggvs.Text = ""
        t_ggmmvs.Text = ""
        t_ggadx.Text = ""
        t_ggmmadx.Text = ""



        ch_AttivaTSPR.CheckState = CheckState.Unchecked
        t_tsprggmm1.Text = ""
        t_tsprggmm2.Text = ""

        ch_AttivaTSSEC.CheckState = CheckState.Unchecked
        ch_AttivaTSVol.CheckState = CheckState.Unchecked
        t_sogliarsi.Text = ""
        t_sogliaroc.Text = ""
        t_sogliamacd.Text = ""
        t_sogliapc.Text = ""
        t_sogliasto.Text = ""
        t_sogliaobv.Text = ""
        t_sogliavol.Text = ""
        t_sogliaadx.Text = ""

        ck_stoploss.CheckState = CheckState.Unchecked
        ck_takeprofit.CheckState = CheckState.Unchecked
        ck_ptlrialzo.CheckState = CheckState.Unchecked
        ck_ptlribasso.CheckState = CheckState.Unchecked
        ck_tsprimario.CheckState = CheckState.Unchecked
        ck_tssecondario.CheckState = CheckState.Unchecked
        combo3.Text = ""
        ck_trading.CheckState = CheckState.Unchecked
        t_note1.Text = ""
        t_note2.Text = ""
        c_note1.Text = ""
        c_note2.Text = ""

        'Bollinger
        t_ggbb.Text = ""
        t_ndevstd.Text = ""

        combo4.Text = ""
        t_isin.Text = ""

        ch_AttivaFR.CheckState = CheckState.Unchecked
        t_Titolo1.Text = ""
        t_rnvaluta.Text = ""
        t_Titolo2.Text = ""
        t_rnbenchmark.Text = ""
        t_ggfr.Text = ""

        Combo5.Text = ""
        t_mercato.Text = ""
        t_emittente.Text = ""
        ' A date picker cannot hold an empty value, so the maturity is reset to 1/1/2100 instead.
        ' SaveCampi writes this date as Scadenza if the user leaves it unchanged.
        t_dtscad.Value = #1/1/2100#
        t_lottominimo.Text = ""
        t_cedola.Text = ""
        t_rendimento.Text = ""
        t_rating.Text = ""
        t_paese.Text = ""
        t_tickerbloomberg.Text = ""

        t_ggcmo.Text = ""
        t_ggmmcmo.Text = ""

        Cursor.Current = Cursors.Default

    End Sub  'ClearCampi

    ''' <summary>
    ''' Copies the edit controls into the current grid row and then into the Titoli row whose RN
    ''' equals numrigacurrrn. It builds an UPDATE text with typed placeholders and fills the
    ''' 82-entry par array in the same order. Nothing is written when the grid is empty.
    ''' </summary>
    Public Sub SaveCampi()

        Dim da As OleDbCommand
        Dim par(81) As String
        Dim nome, tipo, paniere, commento, ticker1, ticker2, ticker3, ticker4, ticker5, ticker6, preftsl, notebreve, notelungo, opbreve, oplungo, aux1, filemeta0, isin As Object


        ' When nosavedata is -1, nothing is saved, neither to the grid nor to the database.
        If nosavedata = -1 Then Exit Sub

        If DataGridView1.Rows.Count > 0 Then

            ' Only the name, type and basket columns (0 to 2) of the grid row at numrigacurr are
            ' updated, so the list shows the edit before the database write.
            DataGridView1.Rows(numrigacurr).Cells(0).Value = t_nome.Text
            DataGridView1.Rows(numrigacurr).Cells(1).Value = combo1.Text
            DataGridView1.Rows(numrigacurr).Cells(2).Value = combo2.Text

            DataGridView1.Refresh()

            '-----------------------
            cmdsql = "UPDATE Titoli SET Nome=%s, Tipo=%s, Paniere=%s, Commento=%s, Ticker1=%s, Ticker2=%s, Ticker3=%s, Ticker4=%s, Ticker5=%s, Ticker6=%s, "
            cmdsql = cmdsql & "GGMediaM1=%n, AttivazioneMM1=%b, GGMediaM2=%n, AttivazioneMM2=%b, GGMediaM3=%n, AttivazioneMM3=%b, GGMediaVolume=%n, "
            cmdsql = cmdsql & "AllarmeSL=%b, AllarmeTP=%b, AllarmePerfUp=%b, AllarmePerfDown=%b, AllarmeTSPr=%b, AllarmeTSSec=%b, PreferenzaTS=%s, "
            cmdsql = cmdsql & "FlagTrading=%b, NoteBreve=%s, NoteLungo=%s, OperativitaBreve=%s, OperativitaLungo=%s, GGBaseBollinger=%n, NSTDDEVBollinger=%n, "
            cmdsql = cmdsql & "Aux1=%s, TipoMetastock=%b, FileMetastock=%s, AllarmeTSL=%b, TSLSoglia=%n,  TSLNumGG=%n, "
            cmdsql = cmdsql & "AttivazioneTSPr=%b, TSPrGGMediaM1=%n, TSPrGGMediaM2=%n, AttivazioneTSSec=%b, AttivazioneTSVol=%b, TSSecSogliaPercRSI=%n, TSSecSogliaPercROC=%n, TSSecSogliaPercMACD=%n, TSSecSogliaPercPC=%n, TSSecSogliaPercStocastico=%n, TSSecSogliaPercOBV=%n, TSSecSogliaPercVolatilita=%n, TSSecSogliaPercADX=%n, "
            cmdsql = cmdsql & "GGBaseRSI=%n, GGMediaMRSI=%n, GGBaseROC=%n, GGMediaMROC=%n, GGMediaMMACD=%n, GGPistaC=%n, GGMediaPistaC=%n, "
            cmdsql = cmdsql & "GGBaseStocastico=%n, GGMediaStocastico=%n, GGMediaOBV=%n, GGBaseVolatilita=%n, GGMediaVolatilita=%n, GGBaseADX=%n, GGMediaADX=%n, TickerIsin=%s, RNValuta=%n, RNBenchmark=%n, CalcolaFR=%b, GGForzaRelativa=%n, "
            cmdsql = cmdsql & "Valuta=%s, Mercato=%s, Emittente=%s, Scadenza=%d, LottoMin=%n, Cedola=%n, Rendimento=%n, Rating=%s, Paese=%s, TickerBloomberg=%s, GGBaseCMO=%n, GGMediaCMO=%n WHERE RN=%n "


            'Nome,Tipo,Paniere,Commento,Ticker1,Ticker2,Ticker3,Ticker4,Ticker5,Ticker6,
            'GGMediaM1,AttivazioneMM1,GGMediaM2,AttivazioneMM2,GGMediaM3,AttivazioneMM3,GGMediaVolume,
            'AllarmeSL,AllarmeTP,AllarmePerfUp,AllarmePerfDown,AllarmeTSPr,AllarmeTSSec,PreferenzaTS,
            'FlagTrading,NoteBreve,NoteLungo,OperativitaBreve,OperativitaLungo

            nome = Trim(t_nome.Text)
            ' Each text value is trimmed, then passed through CheckBlankSQL and then ClearPercent
            ' before it is stored in par.
            par(0) = ClearPercent(CheckBlankSQL(nome))
            tipo = Trim(combo1.Text)
            par(1) = ClearPercent(CheckBlankSQL(tipo))
            paniere = Trim(combo2.Text)
            par(2) = ClearPercent(CheckBlankSQL(paniere))
            commento = Trim(c_commento.Text)
            par(3) = ClearPercent(CheckBlankSQL(commento))
            ticker1 = Trim(t_ticker1.Text)
            par(4) = ClearPercent(CheckBlankSQL(ticker1))
            ticker2 = Trim(t_ticker2.Text)
            par(5) = ClearPercent(CheckBlankSQL(ticker2))
            ticker3 = Trim(t_ticker3.Text)
            par(6) = ClearPercent(CheckBlankSQL(ticker3))
            ticker4 = Trim(t_ticker4.Text)
            par(7) = ClearPercent(CheckBlankSQL(ticker4))
            ticker5 = Trim(t_ticker5.Text)
            par(8) = ClearPercent(CheckBlankSQL(ticker5))
            ticker6 = Trim(t_ticker6.Text)
            par(9) = ClearPercent(CheckBlankSQL(ticker6))
            ' Val reads only leading numeric text and always uses "." as the decimal point. For
            ' example, "20gg" gives 20, "2,5" gives 2 and an empty box gives 0.
            par(10) = Val(t_ggmm1.Text)
            ' A checked box has state 1, so -Val stores -1, the value VB uses for True. An
            ' unchecked box stores 0.
            par(11) = -Val(ck_mm1.CheckState)
            par(12) = Val(t_ggmm2.Text)
            par(13) = -Val(ck_mm2.CheckState)
            par(14) = Val(t_ggmm3.Text)
            par(15) = -Val(ck_mm3.CheckState)
            par(16) = Val(t_ggvol.Text)

            par(17) = -Val(ck_stoploss.CheckState)
            par(18) = -Val(ck_takeprofit.CheckState)
            par(19) = -Val(ck_ptlrialzo.CheckState)
            par(20) = -Val(ck_ptlribasso.CheckState)
            par(21) = -Val(ck_tsprimario.CheckState)
            par(22) = -Val(ck_tssecondario.CheckState)
            preftsl = Trim(combo3.Text)
            par(23) = ClearPercent(CheckBlankSQL(preftsl))
            par(24) = -Val(ck_trading.CheckState)
            notebreve = Trim(t_note1.Text)
            par(25) = ClearPercent(CheckBlankSQL(notebreve))
            notelungo = Trim(t_note2.Text)
            par(26) = ClearPercent(CheckBlankSQL(notelungo))
            opbreve = Trim(c_note1.Text)
            par(27) = ClearPercent(CheckBlankSQL(opbreve))
            oplungo = Trim(c_note2.Text)
            par(28) = ClearPercent(CheckBlankSQL(oplungo))
            par(29) = Val(t_ggbb.Text)
            par(30) = Val(t_ndevstd.Text)

            aux1 = Trim(combo4.Text)
            par(31) = ClearPercent(CheckBlankSQL(aux1))
            ' ClearCampi does not reset ch_metastock, l_filemetastock, ck_trailstoploss,
            ' t_tslsoglia or t_tslnumgg. These keep whatever they last held when they are saved
            ' here.
            par(32) = -Val(ch_metastock.CheckState)
            filemeta0 = Trim(l_filemetastock.Text)
            par(33) = ClearPercent(CheckBlankSQL(filemeta0))
            par(34) = -Val(ck_trailstoploss.CheckState)
            par(35) = Val(t_tslsoglia.Text)
            par(36) = Val(t_tslnumgg.Text)

            par(37) = -Val(ch_AttivaTSPR.CheckState)
            par(38) = Val(t_tsprggmm1.Text)
            par(39) = Val(t_tsprggmm2.Text)
            par(40) = -Val(ch_AttivaTSSEC.CheckState)
            par(41) = -Val(ch_AttivaTSVol.CheckState)
            par(42) = Val(t_sogliarsi.Text)
            par(43) = Val(t_sogliaroc.Text)
            par(44) = Val(t_sogliamacd.Text)
            par(45) = Val(t_sogliapc.Text)
            par(46) = Val(t_sogliasto.Text)
            par(47) = Val(t_sogliaobv.Text)
            par(48) = Val(t_sogliavol.Text)
            par(49) = Val(t_sogliaadx.Text)

            par(50) = Val(t_ggrsi.Text)
            par(51) = Val(t_ggmmrsi.Text)
            par(52) = Val(t_ggroc.Text)
            par(53) = Val(t_ggmmroc.Text)
            par(54) = Val(t_ggmmmacd.Text)
            par(55) = Val(t_ggpc.Text)
            par(56) = Val(t_ggmmpc.Text)

            par(57) = Val(t_ggsto.Text)
            par(58) = Val(t_ggmmsto.Text)
            par(59) = Val(t_ggmmobv.Text)
            par(60) = Val(t_ggvs.Text)
            par(61) = Val(t_ggmmvs.Text)
            par(62) = Val(t_ggadx.Text)
            par(63) = Val(t_ggmmadx.Text)

            isin = Trim(t_isin.Text)
            par(64) = ClearPercent(CheckBlankSQL(isin))

            par(65) = Val(t_rnvaluta.Text)
            par(66) = Val(t_rnbenchmark.Text)
            par(67) = -Val(ch_AttivaFR.CheckState)
            par(68) = Val(t_ggfr.Text)

            par(69) = ClearPercent(CheckBlankSQL(Trim(Combo5.Text)))
            par(70) = ClearPercent(CheckBlankSQL(Trim(t_mercato.Text)))
            par(71) = ClearPercent(CheckBlankSQL(Trim(t_emittente.Text)))
            ' The date picker value goes in unchanged; it is the only entry that fills the %d
            ' placeholder.
            par(72) = t_dtscad.Value
            par(73) = Val(t_lottominimo.Text)
            par(74) = Val(t_cedola.Text)
            par(75) = Val(t_rendimento.Text)
            par(76) = ClearPercent(CheckBlankSQL(Trim(t_rating.Text)))
            par(77) = ClearPercent(CheckBlankSQL(Trim(t_paese.Text)))
            par(78) = ClearPercent(CheckBlankSQL(Trim(t_tickerbloomberg.Text)))

            par(79) = Val(t_ggcmo.Text)
            par(80) = Val(t_ggmmcmo.Text)

            ' The key is numrigacurrrn, the RN of the record being edited, not the grid index
            ' numrigacurr used above.
            par(81) = numrigacurrrn

            ' SetParSQL receives cmdsql together with par before cmdsql becomes the command text,
            ' so every par entry has to be set by this point.
            SetParSQL(cmdsql, par)

            da = New OleDbCommand

            With da
                ' ExecuteNonQuery throws if DBConnessione2 is not open. In that case fscegli below
                ' is not reset.
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
                'scrive i dati
            End With

            da = Nothing

            fscegli = 0
        End If

    End Sub

    Private Sub ButtonChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonChiudi.Click


        Me.Close()

    End Sub

    ''' <summary>
    ''' The save must come before the clear; otherwise the blanked controls would overwrite the
    ''' record being left. The key of the newly selected row is then read from grid column 3, and
    ''' LoadTDati is called with rntitolo set.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick

        If DataGridView1.Rows.Count > 0 Then
            SaveCampi()
            ClearCampi()
            rntitolo = DataGridView1.Item(3, DataGridView1.CurrentCell.RowIndex).Value
            LoadTDati()
        End If

    End Sub


    Private Sub cercatit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cercatit.Click


        SaveCampi()
        ' rntitolo is read after the modal dialog closes; a value of zero skips the search and
        ' leaves the current record shown.
        f_scegli.ShowDialog()
        If rntitolo <> 0 Then
            CercaRNTitolo()
        End If

    End Sub


    Public Sub CercaRNTitolo()

        Dim xxw As DataRow()
        If DataGridView1.Rows.Count <= 0 Then Exit Sub


        ' Str puts a leading space before positive numbers, which Trim removes. For example,
        ' rntitolo 42 gives the filter "RN = 42" on the table bound to the grid.
        xxw = DataGridView1.DataSource.Select("RN = " & Trim(Str(rntitolo)))

        If xxw.Length > 0 Then
            DataGridView1.ClearSelection()
            ' The grid row bound to the found data row is looked up, so the grid's current sort
            ' order does not matter.
            Dim indiceGriglia As Integer = IndiceRigaGriglia(DataGridView1, xxw(0))
            DataGridView1.Rows(indiceGriglia).Selected = True
            DataGridView1.CurrentCell = DataGridView1(0, indiceGriglia)
            ' The handler is called directly with Nothing arguments. It ignores sender and e and
            ' works from CurrentCell, so setting CurrentCell first decides which record loads.
            DataGridView1_CellClick(Nothing, Nothing)
            Exit Sub
        Else
            ' When no row has that RN, the first grid row is selected and loaded instead, and
            ' rntitolo is replaced by that row's key from column 3.
            DataGridView1.ClearSelection()
            DataGridView1.Rows(0).Selected = True
            DataGridView1.CurrentCell = DataGridView1(0, 0)
            rntitolo = DataGridView1(3, 0).Value
            DataGridView1_CellClick(Nothing, Nothing)


            Exit Sub
        End If

    End Sub


End Class
