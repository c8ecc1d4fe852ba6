' Sets up the chart form and saves chart entities drawn by the user to the database. On load it
' fills the period, chart-type and indicator lists and applies the general preferences and the
' screen profile. It also lists the saved model files and reads the parameters for myrntitolo.
' flagregen stays False during this setup, so the dock handlers only flip checkboxes and don't
' move the window. CreaEntDB turns up to three screen points into dates from VettDatiGiorno and
' values on the price axis, then inserts one row into ElementiGrafici through DBConnessione2.
' Choosing a period in combo2 moves the start date back from the end date.
Partial Public Class f_grafse
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps each point's x through ogx and scalax to an index into VettDatiGiorno, and its y
    ''' through ogy, hgra and scalayg to an axis value. It then stores the entity with its text,
    ''' colour, width and tipovisg. A date left at 1/1/1800 marks a point that fell outside the
    ''' data. A sentinel date or a zero value in the first point means nothing is written.
    ''' </summary>
    Private Sub CreaEntDB(ByVal tipoent As String, ByVal p1x As Single, ByVal p1y As Single, ByVal p2x As Single, ByVal p2y As Single, ByVal p3x As Single, ByVal p3y As Single, ByVal sttext As String, _
    ByVal lngcol As Long, ByVal lngwid As Long)
        ' With Resume Next a failing statement is skipped. An out-of-range index therefore leaves
        ' that date at its sentinel, and a failed insert is lost without notice.
        On Error Resume Next
        Dim data1, data2, data3 As Object
        data1 = #1/1/1800#
        data2 = #1/1/1800#
        data3 = #1/1/1800#
        Dim cmd As OleDb.OleDbCommand
        Dim index As Integer
        ' The visible window covers indexes numval-numval2-stepdt+1 through numval-stepdt, and the
        ' x offset in data units is added to the window's start. E.g. numval 500, numval2 100,
        ' stepdt 0 and an offset of 30 give index 430.
        index = CInt((p1x - ogx) * scalax) + (numval - numval2 - stepdt)
        ' Points at or left of the window start keep the sentinel date.
        If index > numval - numval2 - stepdt And index <= numval - stepdt Then
            data1 = VettDatiGiorno(index).Data
        Else
            ' Points past the last bar are pinned to the last date.
            If index > numval - stepdt Then
                data1 = VettDatiGiorno(numval - stepdt).Data
            End If
        End If

        Dim index1 As Integer
        ' Kept so the second point can be projected back along the line if it runs past the data.
        index1 = index
        index = CInt((p2x - ogx) * scalax) + (numval - numval2 - stepdt)
        If index > numval - numval2 - stepdt And index <= numval - stepdt Then
            data2 = VettDatiGiorno(index).Data
        Else
            If index > numval - stepdt Then
                'ricalcola il valore della retta in alto br
                'alla data finale d'acquisizione
                Dim difx As Integer = index - index1
                ' The line is cut at the last bar: q is the y change per index, and p2y is
                ' recomputed at that bar. E.g. index1 90, index 110, last 100, p1y 200, p2y 100: q
                ' = 100/20 = 5, so p2y = 200 - 5*10 = 150.
                Dim dify As Single = p1y - p2y
                Dim q As Single = dify / difx
                p2y = p1y - q * ((numval - stepdt) - index1)
                data2 = VettDatiGiorno(numval - stepdt).Data
            End If
        End If

        ' The third point is only pinned to the last date; its y is not re-projected.
        index = CInt((p3x - ogx) * scalax) + (numval - numval2 - stepdt)
        If index > numval - numval2 - stepdt And index <= numval - stepdt Then
            data3 = VettDatiGiorno(index).Data
        Else
            If index > numval - stepdt Then
                data3 = VettDatiGiorno(numval - stepdt).Data
            End If
        End If

        ' For entity types other than the four listed, the second point is required. Without its
        ' date, data1 is cleared so the insert is skipped. The four listed types can be saved from
        ' the first point alone.
        If tipoent <> "TEXT" And tipoent <> "LORT" And tipoent <> "LVET" And tipoent <> "LABQ" And data2 = #1/1/1800# Then data1 = #1/1/1800#

        ' The first value becomes 0 when it lies outside the plot height, which blocks the insert
        ' below. Inside the plot, the pixel offset from ogy is scaled and shifted by minass.
        If p1y < ogy Then
            p1y = 0
        Else
            If p1y >= ogy And p1y <= ogy + hgra Then
                p1y = (p1y - ogy) * scalayg + minass
            Else
                If p1y > ogy + hgra Then
                    p1y = 0
                End If
            End If
        End If

        ' The second and third values are clamped to minass or maxass instead of cancelling the
        ' entity.
        If p2y < ogy Then
            p2y = minass
        Else
            If p2y >= ogy And p2y <= ogy + hgra Then
                p2y = (p2y - ogy) * scalayg + minass
            Else
                If p2y > ogy + hgra Then
                    p2y = maxass
                End If
            End If
        End If

        If p3y < ogy Then
            p3y = minass
        Else
            If p3y >= ogy And p3y <= ogy + hgra Then
                p3y = (p3y - ogy) * scalayg + minass
            Else
                If p3y > ogy + hgra Then
                    p3y = maxass
                End If
            End If
        End If
        ' Only a dated first point with a nonzero value is saved.
        If data1 <> #1/1/1800# And p1y <> 0 Then
            'operazione di inserimento in archivio ElementiGrafici

            cmdsql = "INSERT INTO ElementiGrafici (RNTitolo, Tipo, DataP1, ValoreP1, DataP2, ValoreP2, DataP3, " & _
            "ValoreP3, Testo, Colore, Spessore, TipoVisualizzazione) VALUES (%n, %s, %d, %n, %d, %n, %d, %n, %s, %n, %n, %n) "
            ' SetParSQL fills the %n, %s and %d placeholders of cmdsql in order with the twelve
            ' values.
            SetParSQL(cmdsql, myrntitolo, tipoent, data1, p1y, data2, p2y, data3, p3y, CheckBlank(sttext), lngcol, lngwid, tipovisg)
            cmd = New OleDb.OleDbCommand()
            With cmd
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            cmd = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Keeps DockWindow and UnDockWindow opposite. flagregen is False during Load, so restoring the
    ''' preference there only flips the checkboxes. Afterwards, checking an item either parents the
    ''' form to frmMain or detaches it through SganciaMdi.
    ''' </summary>
    Private Sub DockWindow_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DockWindow.CheckStateChanged
        On Error Resume Next
        If DockWindow.Checked Then
            If flagregen Then Me.MdiParent = frmMain
            ' Setting the other item raises its handler, which sets this one to the value it
            ' already has, so the pair settles after one round.
            UnDockWindow.Checked = False
        Else
            If flagregen Then SganciaMdi(Me) : Me.MdiParent = Nothing
            UnDockWindow.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Shows the check state of the default-model option by swapping its image.
    ''' </summary>
    Private Sub ModelloPredefinito_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_modpredefinito.CheckStateChanged
        On Error Resume Next
        If ch_modpredefinito.Checked Then
            ch_modpredefinito.Image = My.Resources.CheckBoxHS
        Else
            ch_modpredefinito.Image = My.Resources.UnCheckBoxHS
        End If
    End Sub

    Private Sub UnDockWindow_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnDockWindow.CheckStateChanged
        On Error Resume Next
        If UnDockWindow.Checked Then
            If flagregen Then SganciaMdi(Me) : Me.MdiParent = Nothing
            DockWindow.Checked = False
        Else
            If flagregen Then Me.MdiParent = frmMain
            DockWindow.Checked = True
        End If
    End Sub

    Private Sub f_grafse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Clears the move, cursor and DEMA-file state for a fresh chart.
        windowsMove = 0
        fileportdema = ""

        If utente = "Utente Demo" Or utente = "DEMO.SRV" Then
            redimw.Visible = True
        End If
        ' The DEMA menu items are shown only when LicDEMA is nonzero.
        If LicDEMA <> 0 Then
            VisualDEMA.Visible = True
            EditDatiDEMA.Visible = True
            ApriPortDEMA.Visible = True
            Separat_DEMA.Visible = True

        Else
            VisualDEMA.Visible = False
            EditDatiDEMA.Visible = False
            ApriPortDEMA.Visible = False
            Separat_DEMA.Visible = False
        End If
        curcro = 0
        valxperpan = 0

        flagnorepeat = 0

        Dim tool As New ToolTip
        tool.AutoPopDelay = 2000 '2 seconds visibility
        tool.ToolTipTitle = ""
        tool.SetToolTip(area, "")

        ' Held False while controls are initialised, so the dock handlers don't reparent the
        ' window yet.
        flagregen = False
        myrntitolo = rntitolo

        ' The default range starts six months back. Selecting index 5 of combo2 below recomputes
        ' the same start date from t_data2.
        t_data1.Value = DateAdd("m", -6, Now)
        t_data2.Value = Now
        ' Mono lays out a ToolStripSeparator at its own width whatever AutoSize says: margins keep the date pickers' room.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then ToolStripSeparator9.Margin = New Padding(41, 0, 41, 0) : ToolStripSeparator10.Margin = ToolStripSeparator9.Margin
        combo2.Items.Add("1 Mese")
        combo2.Items.Add("2 Mesi")
        combo2.Items.Add("3 Mesi")
        combo2.Items.Add("4 Mesi")
        combo2.Items.Add("5 Mesi")
        combo2.Items.Add("6 Mesi")
        combo2.Items.Add("7 Mesi")
        combo2.Items.Add("8 Mesi")
        combo2.Items.Add("9 Mesi")
        combo2.Items.Add("10 Mesi")
        combo2.Items.Add("1 Anno")
        combo2.Items.Add("2 Anni")
        combo2.Items.Add("3 Anni")
        combo2.Items.Add("4 Anni")
        combo2.Items.Add("5 Anni")
        combo2.Items.Add("6 Anni")
        combo2.Items.Add("8 Anni")
        combo2.Items.Add("10 Anni")
        combo2.Items.Add("12 Anni")
        combo2.Items.Add("15 Anni")
        combo2.Items.Add("20 Anni")
        combo2.Items.Add("30 Anni")
        ' Index 5 is "6 Mesi"; the assignment raises SelectedIndexChanged, which sets t_data1 from
        ' t_data2.
        combo2.SelectedIndex = 5
        combo3.Items.Add("Candlestick")
        combo3.Items.Add("Lineare")
        combo3.Items.Add("Barre")
        combo3.Items.Add("Heikin Ashi")
        combo3.Items.Add("Candlestick 1 Sett.")
        combo3.Items.Add("Barre 1 Sett.")
        combo3.Items.Add("Heikin Ashi 1 Sett.")
        combo3.Items.Add("Candlestick 1 Mese")
        combo3.Items.Add("Barre 1 Mese")
        combo3.Items.Add("Heikin Ashi 1 Mese")
        combo3.Items.Add("Candlestick 3 Mesi")
        combo3.Items.Add("Barre 3 Mesi")
        combo3.Items.Add("Heikin Ashi 3 Mesi")
        combo3.Items.Add("Candlestick 1 Anno")
        combo3.Items.Add("Barre 1 Anno")
        combo3.Items.Add("Heikin Ashi 1 Anno")
        ' Index 0 selects Candlestick and, below, index 2 selects MACD. SetScreenDefault may
        ' replace both texts from the screen profile.
        combo3.SelectedIndex = 0
        combo1.Items.Add("RSI")
        combo1.Items.Add("ROC")
        combo1.Items.Add("MACD")
        combo1.Items.Add("Pista Ciclica")
        combo1.Items.Add("Stocastico")
        combo1.Items.Add("OBV")
        combo1.Items.Add("Volatilità St.")
        combo1.Items.Add("ADX")
        combo1.Items.Add("CMO Comp.Mom.")
        combo1.SelectedIndex = 2

        ' Each general preference uses 0 for off and any other value for on.
        If PreferenzeGenerali.GraficoUsaModelloPredefinito = 0 Then
            ch_modpredefinito.Checked = False
        Else
            ch_modpredefinito.Checked = True
        End If
        If PreferenzeGenerali.GraficoMDIChild = 0 Then
            DockWindow.Checked = False
            UnDockWindow.Checked = True
        Else
            DockWindow.Checked = True
            UnDockWindow.Checked = False
        End If
        If PreferenzeGenerali.GraficoRefreshCiclico = 0 Then
            CiclaRedraw.Checked = False
        Else
            CiclaRedraw.Checked = True
        End If


        If PreferenzeGenerali.VisualizzaPulsanteGrafico1 = False Then
            'pulsante del cursorre nascosto
            ButCursor.Visible = False
        Else
            ButCursor.Visible = True
        End If

        If PreferenzeGenerali.VisualizzaPulsanteGrafico2 = False Then
            SelectPTL.Visible = False
        Else
            SelectPTL.Visible = True
        End If
        If PreferenzeGenerali.VisualizzaPulsanteGrafico3 = False Then
            DeleteEnt.Visible = False
        Else
            DeleteEnt.Visible = True
        End If

        ' Runs after the lists are filled, so the profile's period, type and indicator texts can
        ' match their items.
        SetScreenDefault()
        SetOptVisualizzazione()

        combo4.Items.Clear()
        ' A blank first entry allows no model to be chosen.
        combo4.Items.Add(" ")
        Dim elem As String
        Dim nome As String
        For Each elem In My.Computer.FileSystem.GetFiles( _
                path_db & "Modelli", _
                FileIO.SearchOption.SearchTopLevelOnly, "*.mgx")
            nome = Trim$(elem)
            ' Strips the folder and its separator, then the four-character ".mgx" extension. E.g.
            ' path_db "C:\D\" gives "C:\D\Modelli\Base.mgx". Mid from position 12+2 = 14 yields
            ' "Base.mgx", and the next line cuts it to "Base".
            nome = Mid$(nome, Len(path_db & "Modelli") + 2)
            nome = Mid$(nome, 1, Len(Trim$(nome)) - 4)
            combo4.Items.Add(nome)
        Next

        ' Reads the parameters once; their name and basket form the window title.
        ParametriATT = ReadParTitolo(myrntitolo)

        Me.Text = ParametriATT.Nome & "  [" & ParametriATT.Paniere & "]"
        If ParametriATT.FlagTrading Then
            FlagTrading.Checked = True
        Else
            FlagTrading.Checked = False
        End If
        If ch_modpredefinito.Checked = True Then
            combo1.Text = ParametriATT.PreferenzaTS
            ' flagregen is raised before the model name is set, so unlike the earlier combo
            ' assignments this one runs with it True.
            flagregen = True
            combo4.Text = ParametriATT.ModelloGrafico30

        End If

        ' From here on, the dock handlers reparent the window.
        flagregen = True

    End Sub

    ''' <summary>
    ''' Profile 1 loads from GraficoScreenTitoli and GraficoTitoli, and profile 2 from
    ''' GraficoScreenFondi and GraficoFondi. Each sets the entity colour, thickness, period, chart
    ''' type, indicator and GraficoAvanzato. Any other value leaves these unchanged, but the
    ''' background is still set from the current GraficoAvanzato.
    ''' </summary>
    Private Sub SetScreenDefault()
        If PreferenzeGenerali.GraficoScreenDefault = 1 Then
            ColorButton.ForeColor = Color.FromArgb(PreferenzeGenerali.GraficoScreenTitoli.ColoreEntita)

            If PreferenzeGenerali.GraficoScreenTitoli.SpessoreEntita = 1 Then
                ' Tag holds the thickness 1 or 2; any stored thickness other than 1 maps to 2.
                SpessButton.Tag = 1
                SpessButton.Image = My.Resources.Spessore1
            Else
                SpessButton.Tag = 2
                SpessButton.Image = My.Resources.Spessore2
            End If
            combo2.Text = PreferenzeGenerali.GraficoScreenTitoli.Periodo
            combo3.Text = PreferenzeGenerali.GraficoScreenTitoli.Tipo
            combo1.Text = PreferenzeGenerali.GraficoScreenTitoli.Indicatore

            GraficoAvanzato = PreferenzeGenerali.GraficoTitoli

        ElseIf PreferenzeGenerali.GraficoScreenDefault = 2 Then
            ColorButton.ForeColor = Color.FromArgb(PreferenzeGenerali.GraficoScreenFondi.ColoreEntita)

            If PreferenzeGenerali.GraficoScreenFondi.SpessoreEntita = 1 Then
                SpessButton.Tag = 1
                SpessButton.Image = My.Resources.Spessore1
            Else
                SpessButton.Tag = 2
                SpessButton.Image = My.Resources.Spessore2
            End If
            combo2.Text = PreferenzeGenerali.GraficoScreenFondi.Periodo
            combo3.Text = PreferenzeGenerali.GraficoScreenFondi.Tipo
            combo1.Text = PreferenzeGenerali.GraficoScreenFondi.Indicatore

            GraficoAvanzato = PreferenzeGenerali.GraficoFondi
        End If
        area.BackColor = Color.FromArgb(GraficoAvanzato.SfondoColore)
    End Sub

    ''' <summary>
    ''' Moves t_data1 back from t_data2 by the chosen number of months or years; text not in the
    ''' list leaves it unchanged. DateAdd clamps to the end of the month, so 31 March minus one
    ''' month gives the last day of February.
    ''' </summary>
    Private Sub combo2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combo2.SelectedIndexChanged

        If combo2.Text = "1 Mese" Then
            t_data1.Value = DateAdd("m", -1, t_data2.Value)
        ElseIf combo2.Text = "2 Mesi" Then
            t_data1.Value = DateAdd("m", -2, t_data2.Value)
        ElseIf combo2.Text = "3 Mesi" Then
            t_data1.Value = DateAdd("m", -3, t_data2.Value)
        ElseIf combo2.Text = "4 Mesi" Then
            t_data1.Value = DateAdd("m", -4, t_data2.Value)
        ElseIf combo2.Text = "5 Mesi" Then
            t_data1.Value = DateAdd("m", -5, t_data2.Value)
        ElseIf combo2.Text = "6 Mesi" Then
            t_data1.Value = DateAdd("m", -6, t_data2.Value)
        ElseIf combo2.Text = "7 Mesi" Then
            t_data1.Value = DateAdd("m", -7, t_data2.Value)
        ElseIf combo2.Text = "8 Mesi" Then
            t_data1.Value = DateAdd("m", -8, t_data2.Value)
        ElseIf combo2.Text = "9 Mesi" Then
            t_data1.Value = DateAdd("m", -9, t_data2.Value)
        ElseIf combo2.Text = "10 Mesi" Then
            t_data1.Value = DateAdd("m", -10, t_data2.Value)
        ElseIf combo2.Text = "1 Anno" Then
            t_data1.Value = DateAdd("yyyy", -1, t_data2.Value)
        ElseIf combo2.Text = "2 Anni" Then
            t_data1.Value = DateAdd("yyyy", -2, t_data2.Value)
        ElseIf combo2.Text = "3 Anni" Then
            t_data1.Value = DateAdd("yyyy", -3, t_data2.Value)
        ElseIf combo2.Text = "4 Anni" Then
            t_data1.Value = DateAdd("yyyy", -4, t_data2.Value)
        ElseIf combo2.Text = "5 Anni" Then
            t_data1.Value = DateAdd("yyyy", -5, t_data2.Value)
        ElseIf combo2.Text = "6 Anni" Then
            t_data1.Value = DateAdd("yyyy", -6, t_data2.Value)
        ElseIf combo2.Text = "8 Anni" Then
            t_data1.Value = DateAdd("yyyy", -8, t_data2.Value)
        ElseIf combo2.Text = "10 Anni" Then
            t_data1.Value = DateAdd("yyyy", -10, t_data2.Value)
        ElseIf combo2.Text = "12 Anni" Then
            t_data1.Value = DateAdd("yyyy", -12, t_data2.Value)
        ElseIf combo2.Text = "15 Anni" Then
            t_data1.Value = DateAdd("yyyy", -15, t_data2.Value)
        ElseIf combo2.Text = "20 Anni" Then
            t_data1.Value = DateAdd("yyyy", -20, t_data2.Value)
        ElseIf combo2.Text = "30 Anni" Then
            t_data1.Value = DateAdd("yyyy", -30, t_data2.Value)
        End If

    End Sub


End Class
