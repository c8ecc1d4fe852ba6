' Restores the main window's state at startup from saved settings and general preferences: its
' position and size, which toolbars are shown, the ticker timer, the status labels, the list of
' Yahoo stock lists, the download test options and the optional buttons. When the preference to
' reload the last environment is set and the layout file exists, it closes every other open form
' and replays that file row by row, reopening each listed window kind at its saved geometry. For
' chart rows it first looks up the title's record number in the database. Afterwards it may show
' the manual window and check the user's decimal separator. The smaller handlers below toggle
' toolbars and open dialogs, ignoring any error.
Imports System.IO
Imports System.Drawing.Printing
Imports System.Data
Imports System.Data.OleDb

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once when the main form loads; the order matters because the layout replay near the end
    ''' overrides the window geometry set from the registry at the start.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim rsm As OleDbDataAdapter
        Dim cms As OleDbCommand
        Dim ds As DataSet
        Dim item1 As String

        Interrompi.Visible = False

        Me.Text = PGLABEL

        ' GetSetting returns a string that is compared with 0 numerically; a stored 0 falls back
        ' to the default, a missing key returns the default itself. Example: no key gives "10", so
        ' Left = 10; a stored "250" gives Left = 250; a stored "0" gives 10.
        If GetSetting(My.Application.Info.Title, "Settings", "MainLeft", 10) = 0 Then
            Me.Left = 10
        Else
            Me.Left = CInt(GetSetting(My.Application.Info.Title, "Settings", "MainLeft", 10))
        End If
        If GetSetting(My.Application.Info.Title, "Settings", "MainTop", 10) = 0 Then
            Me.Top = 10
        Else
            Me.Top = CInt(GetSetting(My.Application.Info.Title, "Settings", "MainTop", 10))
        End If
        If GetSetting(My.Application.Info.Title, "Settings", "MainWidth", 1000) = 0 Then
            Me.Width = 1000
        Else
            Me.Width = CInt(GetSetting(My.Application.Info.Title, "Settings", "MainWidth", 1000))
        End If
        If GetSetting(My.Application.Info.Title, "Settings", "MainHeight", 500) = 0 Then
            Me.Height = 500
        Else
            Me.Height = CInt(GetSetting(My.Application.Info.Title, "Settings", "MainHeight", 500))
        End If

        ' The check state is stored as its integer in text form (Unchecked 0, Checked 1), with
        ' Checked as the default, so the main toolbar is shown on the first run; the code here
        ' only hides strips and never forces one visible.
        ToolBarToolStripMenuItem.CheckState = CInt(GetSetting(My.Application.Info.Title, "Settings", "Toolbar", CStr(CheckState.Checked)))
        If ToolBarToolStripMenuItem.CheckState = CheckState.Unchecked Then
            ToolStrip.Visible = False
        End If

        ' The historical-data bar defaults to Unchecked, so it starts hidden until the user turns
        ' it on.
        StoriciToolStripMenuItem.CheckState = CInt(GetSetting(My.Application.Info.Title, "Settings", "Historicalbar", CStr(CheckState.Unchecked)))
        If StoriciToolStripMenuItem.CheckState = CheckState.Unchecked Then
            DownloadSTToolStrip.Visible = False
        End If

        DownloadToolStripMenuItem.CheckState = CInt(GetSetting(My.Application.Info.Title, "Settings", "EODbar", CStr(CheckState.Checked)))
        If DownloadToolStripMenuItem.CheckState = CheckState.Unchecked Then
            DownloadToolStrip.Visible = False
        End If

        TickerToolStripMenuItem.CheckState = CInt(GetSetting(My.Application.Info.Title, "Settings", "Tickerbar", CStr(CheckState.Unchecked)))
        ' The ticker bar is built even when it will be hidden. The interval is the preference in
        ' seconds times 1000, e.g. "30" gives 30000 ms, and the timer runs only while the bar is
        ' checked.
        CreaBarraTicker()
        TimerTicker.Interval = CInt(Val(PreferenzeGenerali.TickerBarRipetiCiclicamenteSecondi) * 1000)
        If TickerToolStripMenuItem.CheckState = CheckState.Unchecked Then
            TickerToolStrip.Visible = False
            TimerTicker.Enabled = False
        Else
            TimerTicker.Enabled = True
        End If

        StatusBarToolStripMenuItem.CheckState = CInt(GetSetting(My.Application.Info.Title, "Settings", "Statusbar", CStr(CheckState.Checked)))
        If StatusBarToolStripMenuItem.CheckState = CheckState.Unchecked Then
            StatusStrip.Visible = False
        End If

        ' Any nonzero LicDEMA shows the DEMA backtest menu entry together with its separator; zero
        ' hides both.
        If LicDEMA <> 0 Then
            AnalisiBacktestDEMA.Visible = True
            ToolStripSeparator16.Visible = True
        Else
            AnalisiBacktestDEMA.Visible = False
            ToolStripSeparator16.Visible = False
        End If

        StatusNameDBLabel.Text = PreferenzeGenerali.GeneraleNomeUltimoDB

        ' With the reopen-last-portfolio preference on but no saved name, the record number is
        ' cleared both in the preferences and in rnportafoglio; with the preference off only the
        ' label changes.
        If PreferenzeGenerali.GeneraleAperturaUltimoPortafoglio = 1 Then

            If PreferenzeGenerali.GeneraleNomeUltimoPortafoglio = "" Then
                ToolStripStatusLabel.Text = "Nessun Portafoglio Attivo."
                PreferenzeGenerali.GeneraleRNUltimoPortafoglio = 0
                rnportafoglio = 0
            Else
                ToolStripStatusLabel.Text = "Portafoglio Attivo:   " & PreferenzeGenerali.GeneraleNomeUltimoPortafoglio
            End If

        Else

            ToolStripStatusLabel.Text = "Nessun Portafoglio Attivo."

        End If

        If PreferenzeGenerali.GeneraleCaricaManualePDF = 1 Then


        End If

        ' Network availability is checked once here; the Online label is not refreshed by this
        ' code afterwards.
        Dim network As New Microsoft.VisualBasic.Devices.Network

        If network.IsAvailable = True Then
            Online.Text = "Online"
            Online.Enabled = True
        Else
            Online.Text = "Offline"
            Online.Enabled = False
        End If

        ' The launch time is shown and also kept in oralancio.
        Orario.Text = Format(Now(), "ddd dd MMM  HH:mm")
        oralancio = Now()

        ' A blank entry goes first, ahead of the list names found on disk.
        c_EODlista.Items.Add(" ")

        ' Only .lis files directly in the folder are listed, not subfolders.
        For Each foundFile As String In My.Computer.FileSystem.GetFiles( _
    path_db & "Liste Titoli Yahoo", Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, "*.lis")
            item1 = Trim(foundFile)
            ' Strips the folder and its separator, then the four-character ".lis". Example:
            ' path_db "C:\D\" makes the folder 23 characters, so "C:\D\Liste Titoli
            ' Yahoo\FTSE.lis" becomes "FTSE.lis" from position 25, then "FTSE".
            item1 = Mid(item1, Len(path_db & "Liste Titoli Yahoo") + 2)
            item1 = Mid(item1, 1, Len(Trim(item1)) - 4)
            c_EODlista.Items.Add(item1)
        Next

        ' The cycling flag drives the toolbar button, its menu twin and whether the minutes box
        ' and its label can be edited.
        EODCicla.Checked = CBool(PreferenzeGenerali.YahooTemporizzaCicla)
        If EODCicla.Checked = True Then
            RipetiCiclicamenteIlDownloadToolStripMenuItem.Checked = True
            t_EODminuti.Enabled = True
            l_minuti.Enabled = True
        Else
            RipetiCiclicamenteIlDownloadToolStripMenuItem.Checked = False
            t_EODminuti.Enabled = False
            l_minuti.Enabled = False
        End If
        t_EODminuti.Text = PreferenzeGenerali.YahooTemporizzaCiclaMinuti
        ' The exits below may skip the end: from here the minutes box sets the preference.
        nochangemin = 0
        ' The saved list name is applied after the combo has been filled with the names found on
        ' disk.
        c_EODlista.Text = PreferenzeGenerali.YahooEODListaTitoli

        ' Each of the five test options follows the same pattern: the toolbar button's Checked
        ' state comes from the preference, its check-box image is swapped by hand, and the
        ' matching menu item is kept in step.
        EODTestSLTP.Checked = PreferenzeGenerali.YahooAzioniTestSLTP
        If EODTestSLTP.Checked = True Then
            EODTestSLTP.Image = My.Resources.CheckBoxHS
            EffettuaIlTestSugliStopLossETakeProfitToolStripMenuItem.Checked = True
        Else
            EODTestSLTP.Image = My.Resources.UnCheckBoxHS
            EffettuaIlTestSugliStopLossETakeProfitToolStripMenuItem.Checked = False
        End If

        EODTestPTL.Checked = PreferenzeGenerali.YahooAzioniTestPTL
        If EODTestPTL.Checked = True Then
            EODTestPTL.Image = My.Resources.CheckBoxHS
            EffettuaIlTestSullePerforazioniDelleTrendlineToolStripMenuItem.Checked = True
        Else
            EODTestPTL.Image = My.Resources.UnCheckBoxHS
            EffettuaIlTestSullePerforazioniDelleTrendlineToolStripMenuItem.Checked = False
        End If

        EODTestTS.Checked = PreferenzeGenerali.YahooAzioniTestTSPr
        If EODTestTS.Checked = True Then
            EODTestTS.Image = My.Resources.CheckBoxHS
            EffettuaIlTestSuiTradingSystemsToolStripMenuItem.Checked = True
        Else
            EODTestTS.Image = My.Resources.UnCheckBoxHS
            EffettuaIlTestSuiTradingSystemsToolStripMenuItem.Checked = False
        End If

        EODTestTSL.Checked = PreferenzeGenerali.YahooAzioniTestTSL
        If EODTestTSL.Checked = True Then
            EODTestTSL.Image = My.Resources.CheckBoxHS
            EffettuaIlTestSuiTrailingStopToolStripMenuItem.Checked = True
        Else
            EODTestTSL.Image = My.Resources.UnCheckBoxHS
            EffettuaIlTestSuiTrailingStopToolStripMenuItem.Checked = False
        End If

        EODTestTSVol.Checked = PreferenzeGenerali.YahooAzioniTestTSVol
        If EODTestTSVol.Checked = True Then
            EODTestTSVol.Image = My.Resources.CheckBoxHS
            EffettuaIlTestSuiTSVolumiToolStripMenuItem.Checked = True
        Else
            EODTestTSVol.Image = My.Resources.UnCheckBoxHS
            EffettuaIlTestSuiTSVolumiToolStripMenuItem.Checked = False
        End If

        ' The Excel refresh timer is started only when cycling is on, with an interval of seconds
        ' times 1000; when off, the timer is left as the designer set it.
        AggiornaDaExcelButton.Checked = PreferenzeGenerali.ExcelRipetiCiclicamente
        If AggiornaDaExcelButton.Checked = True Then
            AggiornaDaExcel.Checked = True
            TimerExcel.Interval = CInt(Val(PreferenzeGenerali.ExcelRipetiCiclicamenteSecondi) * 1000)
            TimerExcel.Enabled = True
        Else
            AggiornaDaExcel.Checked = False
        End If

        ' Each VisualizzaPulsantePr flag shows or hides one optional button; Pr8 controls the
        ' trailing-stop test button configured above.
        If PreferenzeGenerali.VisualizzaPulsantePr1 Then
            AggiornaDaMetastock.Visible = True
        Else
            AggiornaDaMetastock.Visible = False
        End If

        If PreferenzeGenerali.VisualizzaPulsantePr2 Then
        End If

        If PreferenzeGenerali.VisualizzaPulsantePr3 Then
            PortBuySell.Visible = True
        Else
            PortBuySell.Visible = False
        End If

        If PreferenzeGenerali.VisualizzaPulsantePr4 Then
            ApriGraficoMS.Visible = True
        Else
            ApriGraficoMS.Visible = False
        End If

        If PreferenzeGenerali.VisualizzaPulsantePr5 Then
            ApriGraficoLineare.Visible = True
        Else
            ApriGraficoLineare.Visible = False
        End If

        If PreferenzeGenerali.VisualizzaPulsantePr6 Then
            Statistiche.Visible = True
        Else
            Statistiche.Visible = False
        End If

        If PreferenzeGenerali.VisualizzaPulsantePr7 Then
            RiattivaSLTP.Visible = True
        Else
            RiattivaSLTP.Visible = False
        End If

        If PreferenzeGenerali.VisualizzaPulsantePr8 Then
            EODTestTSL.Visible = True
        Else
            EODTestTSL.Visible = False
        End If

        ' Both exits here, and the one for a missing layout file, also skip the manual window and the
        ' decimal-separator check at the end.
        If PreferenzeGenerali.GeneraleCaricaUltimoAmbiente = 0 Then Exit Sub

        Dim dopentoolFileDialog As New OpenFileDialog

        Dim myform As Form
        Dim ngraficoMDIChild As Integer
        Dim myfile1 As String

        ' The chart rows below overwrite GraficoMDIChild per window, so the user's value is kept
        ' here and put back after the replay.
        ngraficoMDIChild = PreferenzeGenerali.GraficoMDIChild

        myfile1 = path_db & "Modelli\Default.alx"

        If My.Computer.FileSystem.FileExists(myfile1) = False Then
            Exit Sub
        End If

        ' Closing a form changes OpenForms, so each pass closes only the first form not named
        ' frmMain and restarts the enumeration; the loop ends when only the main form is left.
        Do While My.Application.OpenForms.Count > 1

            For Each myform In My.Application.OpenForms
                If myform.Name <> "frmMain" Then
                    myform.Close()
                    Exit For
                End If
            Next

        Loop

        ' Each comma-separated row holds the window kind in field 0, left, top, width and height
        ' in fields 1 to 4, "Child" in field 5 when the window belongs inside the main form, and
        ' for charts the title name in field 6.
        Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(myfile1)
            MyReader.TextFieldType = FileIO.FieldType.Delimited
            MyReader.SetDelimiters(",")

            Dim fields As String()
            Dim checkti As String

            Do While MyReader.EndOfData = False
                Try
                    fields = MyReader.ReadFields
                    checkti = Trim(fields(0))
                    Select Case checkti
                        Case "frmMain"
                            ' A frmMain row overrides the geometry just restored from the
                            ' registry.
                            Me.Left = fields(1)
                            Me.Top = fields(2)
                            Me.Width = fields(3)
                            Me.Height = fields(4)
                        Case "f_grafse"

                            ' The chart row's title name is the text of field 6 before its first
                            ' "[", trimmed; e.g. "ENI [MI]" gives "ENI". With the %s marker,
                            ' cmdsql and that name go through SetParSQL before becoming the
                            ' command text for the Titoli lookup.
                            rntitolo = 0
                            cms = New OleDbCommand
                            cms.Connection = DBConnessione2
                            cms.CommandType = CommandType.Text
                            cmdsql = "SELECT RN FROM Titoli WHERE Nome=%s "
                            SetParSQL(cmdsql, Trim(Mid(fields(6), 1, InStr(fields(6), "[") - 1)))
                            cms.CommandText = cmdsql

                            rsm = New OleDbDataAdapter
                            rsm.SelectCommand = cms
                            ds = New DataSet

                            rsm.Fill(ds)

                            ' Only the first matching row's RN is used; with no match rntitolo
                            ' stays 0.
                            If ds.Tables(0).Rows.Count > 0 Then
                                rntitolo = ds.Tables(0).Rows(0).Item(0)
                            End If

                            ds = Nothing
                            rsm = Nothing
                            cms = Nothing

                            ' An unknown title jumps to the end of the Try block, so that row
                            ' opens no chart and the next row is read.
                            If rntitolo = 0 Then
                                GoTo 1665
                            End If

                            ' A new chart form is created for every row, so a layout can reopen
                            ' several charts at once.
                            Dim f_ref As New f_grafse

                            ' The chart's MDI preference is set from this row; the saved value is
                            ' put back once the whole file has been read.
                            If fields(5) = "Child" Then
                                f_ref.MdiParent = Me
                                PreferenzeGenerali.GraficoMDIChild = True
                            Else
                                PreferenzeGenerali.GraficoMDIChild = False
                            End If
                            If PreferenzeGenerali.GraficoOnTop Then
                                f_ref.TopMost = True
                            Else
                                f_ref.TopMost = False
                            End If

                            ' Geometry is applied after Show, so it replaces whatever position the
                            ' form takes when it first appears.
                            f_ref.Show()

                            f_ref.Left = fields(1)
                            f_ref.Top = fields(2)
                            f_ref.Width = fields(3)
                            f_ref.Height = fields(4)
                        Case "f_gridtitoli"
                            ' The grid and non-grid title windows exclude each other: opening one
                            ' closes the other if its handle exists. The grid is always made an
                            ' MDI child, whatever field 5 says.
                            If f_titoli.IsHandleCreated Then
                                f_titoli.Close()
                            End If

                            f_gridtitoli.MdiParent = Me
                            f_gridtitoli.Show()
                            f_gridtitoli.Left = fields(1)
                            f_gridtitoli.Top = fields(2)
                            f_gridtitoli.Width = fields(3)
                            f_gridtitoli.Height = fields(4)

                        Case "f_gridalarm"

                            ' The alarm grid and the line chart use their default instances, so
                            ' repeated rows reuse one window; they become MDI children only when
                            ' field 5 is "Child".
                            If fields(5) = "Child" Then
                                f_gridalarm.MdiParent = Me
                            End If

                            f_gridalarm.Show()

                            f_gridalarm.Left = fields(1)
                            f_gridalarm.Top = fields(2)
                            f_gridalarm.Width = fields(3)
                            f_gridalarm.Height = fields(4)

                        Case "f_graflin"

                            If fields(5) = "Child" Then
                                f_graflin.MdiParent = Me
                            End If

                            f_graflin.Show()

                            f_graflin.Left = fields(1)
                            f_graflin.Top = fields(2)
                            f_graflin.Width = fields(3)
                            f_graflin.Height = fields(4)

                        Case "f_scan"

                            ' f_scan, f_segf, f_anap and f_obblig get a new instance per row,
                            ' unlike the default-instance windows.
                            Dim f_ref1 As New f_scan

                            If fields(5) = "Child" Then
                                f_ref1.MdiParent = Me
                            End If

                            f_ref1.Show()

                            f_ref1.Left = fields(1)
                            f_ref1.Top = fields(2)
                            f_ref1.Width = fields(3)
                            f_ref1.Height = fields(4)

                        Case "f_segf"

                            Dim f_ref1 As New f_segf

                            If fields(5) = "Child" Then
                                f_ref1.MdiParent = Me
                            End If

                            f_ref1.Show()

                            f_ref1.Left = fields(1)
                            f_ref1.Top = fields(2)
                            f_ref1.Width = fields(3)
                            f_ref1.Height = fields(4)

                        Case "f_anap"

                            Dim f_ref1 As New f_anap

                            If fields(5) = "Child" Then
                                f_ref1.MdiParent = Me
                            End If

                            f_ref1.Show()

                            f_ref1.Left = fields(1)
                            f_ref1.Top = fields(2)
                            f_ref1.Width = fields(3)
                            f_ref1.Height = fields(4)

                        Case "f_obblig"

                            Dim f_ref1 As New f_obblig

                            If fields(5) = "Child" Then
                                f_ref1.MdiParent = Me
                            End If

                            f_ref1.Show()

                            f_ref1.Left = fields(1)
                            f_ref1.Top = fields(2)
                            f_ref1.Width = fields(3)
                            f_ref1.Height = fields(4)

                        Case "f_titoli"
                            If f_gridtitoli.IsHandleCreated Then
                                f_gridtitoli.Close()
                            End If
                            ' For f_titoli, f_portafogli and f_gridoper only left and top are
                            ' restored, so they keep their designed size, and they are always MDI
                            ' children.
                            f_titoli.MdiParent = Me
                            f_titoli.Show()
                            f_titoli.Left = fields(1)
                            f_titoli.Top = fields(2)

                        Case "f_portafogli"

                            f_portafogli.MdiParent = Me
                            f_portafogli.Show()
                            f_portafogli.Left = fields(1)
                            f_portafogli.Top = fields(2)

                        Case "f_gridoper"

                            f_gridoper.MdiParent = Me
                            f_gridoper.Show()
                            f_gridoper.Left = fields(1)
                            f_gridoper.Top = fields(2)

                    End Select

1665:
                Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                    ' Rows the parser cannot split are reported and skipped, and reading goes on
                    ' with the next row; only parser errors are caught here, so any other
                    ' exception leaves the loop and the Load handler.
                    MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                End Try
            Loop

        End Using

        ' Restores the chart MDI preference that the chart rows may have changed.
        PreferenzeGenerali.GraficoMDIChild = ngraficoMDIChild

        ' The manual window is reached only on the full path, after the layout has been replayed.
        If PreferenzeGenerali.GeneraleCaricaManualePDF = 1 Then
            f_videocorso.MdiParent = Me
            f_videocorso.Show()
        End If

        ' The current user's decimal and thousands separators are read from the registry, with ""
        ' when a value is absent. A comma decimal separator opens the international options dialog
        ' modally, unless the preference to show it is off.
        Value_sDecimal_C_U = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Control Panel\International", "sDecimal", "")
        Value_sThousand_C_U = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Control Panel\International", "sThousand", "")

        If Trim(Value_sDecimal_C_U) = "," Then

            If PreferenzeGenerali.MostraFinestraOpzioniInternazionali = True Then

                Dim f_ref As New f_impint
                f_ref.ShowDialog()

            End If

        End If

        nochangemin = 0

    End Sub

    ''' <summary>
    ''' The download toolbar's visibility simply follows the menu item's Checked state; any error is
    ''' ignored.
    ''' </summary>
    Private Sub DownloadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DownloadToolStripMenuItem.Click

        On Error Resume Next

        DownloadToolStrip.Visible = DownloadToolStripMenuItem.Checked

    End Sub

    ''' <summary>
    ''' Showing the ticker bar rebuilds it and restarts the timer with the current preference, which
    ''' may have changed since load; hiding it stops the timer.
    ''' </summary>
    Private Sub TickerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TickerToolStripMenuItem.Click

        On Error Resume Next

        TickerToolStrip.Visible = TickerToolStripMenuItem.Checked

        If TickerToolStrip.Visible Then
            CreaBarraTicker()
            TimerTicker.Interval = CInt(Val(PreferenzeGenerali.TickerBarRipetiCiclicamenteSecondi) * 1000)
            TimerTicker.Enabled = True
        Else
            TimerTicker.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' The historical-data toolbar's visibility follows the menu item's Checked state.
    ''' </summary>
    Private Sub StoriciToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StoriciToolStripMenuItem.Click

        On Error Resume Next

        DownloadSTToolStrip.Visible = StoriciToolStripMenuItem.Checked

    End Sub

    ''' <summary>
    ''' The toolbar button and the menu item share this handler: each opens a new options dialog
    ''' modally, with ftipoprefer set to 0 first; errors are ignored.
    ''' </summary>
    Private Sub m_PreferenzeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preferenze.Click, m_PreferenzeToolStripMenuItem.Click

        Dim f_ref As New f_opzioni

        On Error Resume Next

        ftipoprefer = 0

        f_ref.ShowDialog()

    End Sub

    ''' <summary>
    ''' Both controls show the default portfolio archive instance inside the main form, so repeated
    ''' clicks reuse the same window.
    ''' </summary>
    Private Sub ArchivioPortafoglio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArchivioPortafoglio.Click, ArchivioDeiPortafogliEListeTitoliToolStripMenuItem.Click

        On Error Resume Next

        f_portafogli.MdiParent = Me
        f_portafogli.Show()

    End Sub

    ''' <summary>
    ''' Both controls show the default f_openport instance as a modal dialog.
    ''' </summary>
    Private Sub OpenPortafoglio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenPortafoglio.Click, ApriUnPortafoglioListaToolStripMenuItem.Click

        On Error Resume Next

        f_openport.ShowDialog()

    End Sub

    ''' <summary>
    ''' Shows the default f_chap instance modally; errors are ignored.
    ''' </summary>
    Private Sub ModificaLaPasswordDiAccessoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificaLaPasswordDiAccessoToolStripMenuItem.Click

        On Error Resume Next

        f_chap.ShowDialog()

    End Sub

End Class
