' Handles the mouse button release on the chart surface `area`. It works as a state machine driven
' by the shared field dragtip, which holds the active drawing or editing tool. A left release
' first erases any crosshair left on screen and then acts on dragtip. Multi-click tools keep their
' earlier clicks in linep1x/linep1y and linep2x/linep2y and show a balloon hint. The final click
' stores an entity through CreaEntDB with y flipped to bottom-up (yarea - e.Y), calls
' ClearVarGraph and re-invokes the tool's menu handler. Other modes edit SLeTP rows over
' DBConnessione2, pick zoom dates or open the buy/sell dialog. After any button, a pending divider
' drag (flagscrollarea) becomes new percentage heights for the indicator, price and volume panes.
#Region "Imports"

Imports System.Data.OleDb
Imports System.Drawing.Color
Imports System.Drawing.ColorTranslator
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.ComponentModel
Imports System.Data.SqlClient


#End Region

Partial Public Class f_grafse
    Inherits System.Windows.Forms.Form

#Region " Codice proprietà,variabili e metodi Generati da 'Windows Form Designer' "

    ''' <summary>
    ''' Every tool below reads linep1x = 0 And linep1y = 0 (and the same for linep2) as "this step's
    ''' point is not recorded yet". Completed tools call ClearVarGraph before the next one starts,
    ''' and the first-click tests expect those fields to read 0 again. Several branches end by
    ''' calling a menu Click handler with Nothing for both arguments, which re-enters that handler
    ''' to set the same tool up for another use.
    ''' </summary>
    Private Sub area_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles area.MouseUp

        Dim tmppart As Object
        Dim mycmd, mmcmd As OleDbCommand
        Dim myda As OleDbDataAdapter
        Dim myds As DataSet
        ' These two points serve twice. In the crosshair block they hold screen coordinates for
        ' DrawReversibleLine. In the rectangle branch they hold the normalised corners in
        ' bottom-up area coordinates.
        Dim mypointx, mypointy As Point
        ' Index into VettDatiGiorno of the bar under the cursor, computed from e.X in the zoom and
        ' buy/sell branches.
        Dim razionalex As Integer
        ' Static, so a single ToolTip instance lives across calls and the hint attached to area by
        ' one click is still there on the next release, until the reset just below replaces it.
        Static tmptip As New ToolTip
        Dim tmpvalore As Single
        Dim myacquisto As f_acquisto

        ' The middle button only resets valxperpan to 0 here; the divider handling at the end
        ' still runs for it.
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            valxperpan = 0
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then

            ' On every left release the hint is blanked with a 2-second delay first. The previous
            ' step's message therefore vanishes even when the current branch sets no new one.
            tmptip.AutoPopDelay = 2000
            tmptip.ToolTipTitle = ""
            tmptip.SetToolTip(area, "")

            ' A nonzero curcro means a crosshair is on screen. DrawReversibleLine inverts the
            ' pixels it crosses, so drawing the same two segments again at xprec/yprec with the
            ' same colour restores the screen. Setting curcro to 0 afterwards stops a second
            ' inversion, which would make the lines reappear.
            If curcro <> 0 Then
                ' The horizontal segment runs from ogx to ogx + lgra at row yprec. area.Left/Top
                ' are added because PointToScreen here belongs to the form, so the point must
                ' first be in form client coordinates; DrawReversibleLine needs screen
                ' coordinates.
                mypointx.X = ogx + area.Left
                mypointx.Y = yprec + area.Top
                mypointx = PointToScreen(mypointx)
                mypointy.X = ogx + lgra + area.Left
                mypointy.Y = yprec + area.Top
                mypointy = PointToScreen(mypointy)

                ControlPaint.DrawReversibleLine(mypointx, mypointy, Color.FromArgb(GraficoAvanzato.AssiColore))

                mypointx.X = xprec + area.Left
                ' The vertical segment at column xprec is converted from bottom-up to top-down
                ' rows. For example, with yarea 600 and ovy 20 the lower end sits at row 580. The
                ' upper end uses oiy + hind / 2, and CInt rounds the half.
                mypointx.Y = yarea - ovy + area.Top
                mypointx = PointToScreen(mypointx)
                mypointy.X = xprec + area.Left
                mypointy.Y = CInt(yarea - (oiy + hind / 2)) + area.Top
                mypointy = PointToScreen(mypointy)

                ControlPaint.DrawReversibleLine(mypointx, mypointy, Color.FromArgb(GraficoAvanzato.AssiColore))

                ' -1 leaves no stored crosshair position, and curcro 0 records that nothing
                ' remains to erase.
                xprec = -1
                yprec = -1
                curcro = 0
            End If

            ' Simple two-point trendline. The first click is stored in raw top-down pixels and is
            ' converted only when the second click arrives.
            If dragtip = 1 Then

                If linep1x = 0 And linep1y = 0 Then

                    linep1x = e.X
                    linep1y = e.Y


                    'draw tooltip subito
                    tmptip.AutoPopDelay = 1000
                    tmptip.ToolTipTitle = "Inserimento di una nuova Trendline semplice:"
                    tmptip.IsBalloon = True
                    ' The title and balloon style are always set, but the hint text itself is
                    ' attached only when the user preference GraficoToolTip is on.
                    If PreferenzeGenerali.GraficoToolTip = True Then
                        tmptip.SetToolTip(area, "Cliccare il secondo punto della Linea")
                    End If

                Else

                    ' Both points are stored with y flipped. With yarea 500, a click at e.Y 120 is
                    ' saved as 380. The colour is the RGB of ColorButton's foreground packed by
                    ' RGBToLong, and the thickness is SpessButton.Tag converted with CLng, so the
                    ' Tag must hold something convertible to Long.
                    CreaEntDB("LINE", linep1x, yarea - linep1y, e.X, yarea - e.Y, 0, 0, "", RGBToLong(ColorButton.ForeColor.R, ColorButton.ForeColor.G, ColorButton.ForeColor.B), CLng(SpessButton.Tag))

                    ClearVarGraph()
                    ' The tool is dropped (dragtip 0) and the chart repainted only when the
                    ' release's bottom-up y lies between ogy and ogy + hgra. Outside that band
                    ' dragtip keeps its value, while the entity has already been stored and the
                    ' menu handler below still runs.
                    If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra Then
                        dragtip = 0
                        area.Refresh()
                    End If
                    Trend2P_Click(Nothing, Nothing)
                End If

            ElseIf dragtip = 4 Then
                'se si è in procedura di inserimento di una Trdl Orizzontale
                'creo un ToolTip 

                If linep1x = 0 And linep1y = 0 Then

                    ' Horizontal trendline (LORI): same two-click flow as the simple line, with
                    ' its own hint, entity code and re-arming handler.
                    linep1x = e.X
                    linep1y = e.Y

                    'draw tooltip subito
                    tmptip.AutoPopDelay = 1000
                    tmptip.ToolTipTitle = "Inserisci una Trendline Orizzontale:"
                    tmptip.IsBalloon = True
                    If PreferenzeGenerali.GraficoToolTip = True Then tmptip.SetToolTip(area, "Cliccare il secondo punto della Linea Orizzontale (Proiezione)")

                Else

                    CreaEntDB("LORI", linep1x, yarea - linep1y, e.X, yarea - e.Y, 0, 0, "", RGBToLong(ColorButton.ForeColor.R, ColorButton.ForeColor.G, ColorButton.ForeColor.B), CLng(SpessButton.Tag))
                    ClearVarGraph()
                    If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra Then
                        dragtip = 0
                        area.Refresh()
                    End If
                    Trend2POrizz_Click(Nothing, Nothing)

                End If

            ElseIf dragtip = 5 Then
                'se si è in procedura di inserimento di una Trdl Verticale
                'creo un ToolTip 

                If linep1x = 0 And linep1y = 0 Then

                    ' Vertical trendline (LVER): same two-click flow, stored with entity code
                    ' LVER.
                    linep1x = e.X
                    linep1y = e.Y

                    'draw tooltip subito
                    tmptip.AutoPopDelay = 1000
                    tmptip.ToolTipTitle = "Inserisci una Trendline Verticale:"
                    tmptip.IsBalloon = True
                    If PreferenzeGenerali.GraficoToolTip = True Then tmptip.SetToolTip(area, "Cliccare il secondo punto della Linea Verticale (Proiezione)")

                Else

                    CreaEntDB("LVER", linep1x, yarea - linep1y, e.X, yarea - e.Y, 0, 0, "", RGBToLong(ColorButton.ForeColor.R, ColorButton.ForeColor.G, ColorButton.ForeColor.B), CLng(SpessButton.Tag))
                    ClearVarGraph()
                    If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra Then
                        dragtip = 0
                        area.Refresh()
                    End If
                    Trend2PVert_Click(Nothing, Nothing)

                End If


            ElseIf dragtip = 6 Then
                'su mousedown(destto) questa routine è gia stata processata

                CreaEntDB("TEXT", e.X, yarea - e.Y, 0, 0, 0, 0, stesto, RGBToLong(ColorButton.ForeColor.R, ColorButton.ForeColor.G, ColorButton.ForeColor.B), CLng(SpessButton.Tag))
                ' The TEXT entity was stored on the line above at the release point, with stesto
                ' as its content; this tool has no first-click stage. Unlike the line tools, no
                ' menu handler is re-invoked afterwards.
                ClearVarGraph()
                If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra Then
                    dragtip = 0
                    area.Refresh()
                End If

            ElseIf dragtip = 7 Then
                'se si è in procedura di inserimento di una Linea a SBALZO
                'creo un ToolTip 

                If linep1x = 0 And linep1y = 0 Then

                    ' Three-click tool. The first click goes to linep1, the second to linep2, and
                    ' the third completes the entity.
                    linep1x = e.X
                    linep1y = e.Y

                    'draw tooltip subito
                    tmptip.AutoPopDelay = 1000
                    tmptip.ToolTipTitle = "Inserisci una Trendline a doppio sbalzo:"
                    tmptip.IsBalloon = True
                    If PreferenzeGenerali.GraficoToolTip = True Then tmptip.SetToolTip(area, "Cliccare il secondo punto della Trendline")

                ElseIf linep2x = 0 And linep2y = 0 Then

                    linep2x = e.X
                    linep2y = e.Y

                    'draw tooltip subito
                    tmptip.AutoPopDelay = 1000
                    tmptip.ToolTipTitle = "Inserisci una Trendline a doppio sbalzo:"
                    tmptip.IsBalloon = True
                    If PreferenzeGenerali.GraficoToolTip = True Then tmptip.SetToolTip(area, "Cliccare il terzo punto per definire lo sbalzo")

                Else

                    ' LALM receives all three points, each y flipped with yarea - y. Its hint
                    ' titles match those of tool 16, but the two tools store different entity
                    ' codes.
                    CreaEntDB("LALM", linep1x, yarea - linep1y, linep2x, yarea - linep2y, e.X, yarea - e.Y, "", RGBToLong(ColorButton.ForeColor.R, ColorButton.ForeColor.G, ColorButton.ForeColor.B), CLng(SpessButton.Tag))
                    ClearVarGraph()
                    If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra Then
                        dragtip = 0
                        area.Refresh()
                    End If
                    Trend3PSbalzo_Click(Nothing, Nothing)

                End If

            ElseIf dragtip = 8 Then

                ' Single-click tool. LORT is stored at the click only while no first point is
                ' recorded; if linep1 is nonzero the release does nothing.
                If linep1x = 0 And linep1y = 0 Then

                    CreaEntDB("LORT", e.X, yarea - e.Y, 0, 0, 0, 0, "", RGBToLong(ColorButton.ForeColor.R, ColorButton.ForeColor.G, ColorButton.ForeColor.B), CLng(SpessButton.Tag))
                    ClearVarGraph()
                    If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra Then
                        dragtip = 0
                        area.Refresh()
                    End If

                End If

            ElseIf dragtip = 9 Then

                If linep1x = 0 And linep1y = 0 Then

                    ' Same single-click pattern as tool 8, storing entity code LVET.
                    CreaEntDB("LVET", e.X, yarea - e.Y, 0, 0, 0, 0, "", RGBToLong(ColorButton.ForeColor.R, ColorButton.ForeColor.G, ColorButton.ForeColor.B), CLng(SpessButton.Tag))
                    ClearVarGraph()
                    If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra Then
                        dragtip = 0
                        area.Refresh()
                    End If

                End If



            ElseIf dragtip = 10 Then

                ' Rectangle: the first click is kept and the second gives the opposite corner.
                If linep1x = 0 And linep1y = 0 Then

                    linep1x = e.X
                    linep1y = e.Y

                    'draw tooltip subito
                    tmptip.AutoPopDelay = 1000
                    tmptip.ToolTipTitle = "Inserisci Rettangolo:"
                    tmptip.IsBalloon = True
                    If PreferenzeGenerali.GraficoToolTip = True Then tmptip.SetToolTip(area, "Cliccare il secondo vertice del Rettangolo")

                Else

                    'stabilisco il punto più in alto a sx e quello a dx in bassa

                    If linep1x < e.X Then
                        ' The corners are normalised so mypointx gets the smaller x. The smaller
                        ' screen y, higher on screen, becomes the larger bottom-up y. For example,
                        ' with yarea 500, clicks at y 100 and 300 store mypointx.Y 400 and
                        ' mypointy.Y 200, so mypointx is the top-left corner whichever way the
                        ' user dragged.
                        mypointx.X = linep1x
                        mypointy.X = e.X
                    Else
                        mypointx.X = e.X
                        mypointy.X = linep1x
                    End If

                    If linep1y < e.Y Then
                        mypointx.Y = yarea - linep1y
                        mypointy.Y = yarea - e.Y
                    Else
                        mypointx.Y = yarea - e.Y
                        mypointy.Y = yarea - linep1y
                    End If

                    CreaEntDB("RETT", mypointx.X, mypointx.Y, mypointy.X, mypointy.Y, 0, 0, "", RGBToLong(ColorButton.ForeColor.R, ColorButton.ForeColor.G, ColorButton.ForeColor.B), CLng(SpessButton.Tag))
                    ClearVarGraph()
                    If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra Then
                        dragtip = 0
                        area.Refresh()
                    End If
                    Rettangolo_Click(Nothing, Nothing)
                End If

            ElseIf dragtip = 11 Then

                'punto sulla circonferenza
                If linep1x = 0 And linep1y = 0 Then

                    ' Circle: the first click is kept. Per its hint, the second click lies on the
                    ' circumference, and CIRC receives both points.
                    linep1x = e.X
                    linep1y = e.Y

                    'draw tooltip subito
                    tmptip.AutoPopDelay = 1000
                    tmptip.ToolTipTitle = "Inserisci Cerchio:"
                    tmptip.IsBalloon = True
                    If PreferenzeGenerali.GraficoToolTip = True Then tmptip.SetToolTip(area, "Cliccare un punto sulla circonferenza per definire il raggio del Cerchio")

                Else

                    CreaEntDB("CIRC", linep1x, yarea - linep1y, e.X, yarea - e.Y, 0, 0, "", RGBToLong(ColorButton.ForeColor.R, ColorButton.ForeColor.G, ColorButton.ForeColor.B), CLng(SpessButton.Tag))
                    ClearVarGraph()
                    If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra Then
                        dragtip = 0
                        area.Refresh()
                    End If
                    Cerchio_Click(Nothing, Nothing)
                End If


            ElseIf dragtip = 12 Then

                If linep1x = 0 And linep1y = 0 Then

                    ' Two parallel trendlines (LPAR). The first two clicks define the main line
                    ' and the third gives the point the parallel line passes through.
                    linep1x = e.X
                    linep1y = e.Y

                    'draw tooltip subito
                    tmptip.AutoPopDelay = 1000
                    tmptip.ToolTipTitle = "Inserisci due Trendline Parallele:"
                    tmptip.IsBalloon = True
                    If PreferenzeGenerali.GraficoToolTip = True Then tmptip.SetToolTip(area, "Cliccare il secondo punto della Linea Parallela Principale")

                ElseIf linep2x = 0 And linep2y = 0 Then

                    linep2x = e.X
                    linep2y = e.Y

                    'draw tooltip subito
                    tmptip.AutoPopDelay = 1000
                    tmptip.ToolTipTitle = "Inserisci due Trendline Parallele:"
                    tmptip.IsBalloon = True
                    If PreferenzeGenerali.GraficoToolTip = True Then tmptip.SetToolTip(area, "Cliccare il punto in cui passa la seconda Linea Parallela")

                Else

                    CreaEntDB("LPAR", linep1x, yarea - linep1y, linep2x, yarea - linep2y, e.X, yarea - e.Y, "", RGBToLong(ColorButton.ForeColor.R, ColorButton.ForeColor.G, ColorButton.ForeColor.B), CLng(SpessButton.Tag))
                    ClearVarGraph()
                    If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra Then
                        dragtip = 0
                        area.Refresh()
                    End If
                    TrendParall_Click(Nothing, Nothing)

                End If

            ElseIf dragtip = 13 Then

                'Punto Prezzo Attuale
                CreaEntDB("LABQ", e.X, yarea - e.Y, 0, 0, 0, 0, "", RGBToLong(ColorButton.ForeColor.R, ColorButton.ForeColor.G, ColorButton.ForeColor.B), CLng(SpessButton.Tag))
                ' LABQ was stored on the line above at the click point. This single-click tool
                ' always re-invokes PuntoPrezzo_Click, even when the click lies outside the
                ' ogy..ogy + hgra band.
                ClearVarGraph()
                If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra Then
                    dragtip = 0
                    area.Refresh()
                End If
                PuntoPrezzo_Click(Nothing, Nothing)


            ElseIf dragtip = 14 Then
                'se si è in procedura di inserimento di una Linea a SBALZO
                'creo un ToolTip 

                If linep1x = 0 And linep1y = 0 Then

                    ' Same three-click flow as tool 7, but it stores LPSM and re-arms through
                    ' Trend3P_Click.
                    linep1x = e.X
                    linep1y = e.Y

                    'draw tooltip subito
                    tmptip.AutoPopDelay = 1000
                    tmptip.ToolTipTitle = "Inserisci una Trendline a sbalzo:"
                    tmptip.IsBalloon = True
                    If PreferenzeGenerali.GraficoToolTip = True Then tmptip.SetToolTip(area, "Cliccare il secondo punto della Trendline")

                ElseIf linep2x = 0 And linep2y = 0 Then

                    linep2x = e.X
                    linep2y = e.Y

                    'draw tooltip subito
                    tmptip.AutoPopDelay = 1000
                    tmptip.ToolTipTitle = "Inserisci una Trendline a sbalzo:"
                    tmptip.IsBalloon = True
                    If PreferenzeGenerali.GraficoToolTip = True Then tmptip.SetToolTip(area, "Cliccare il terzo punto per definire lo sbalzo")

                Else

                    CreaEntDB("LPSM", linep1x, yarea - linep1y, linep2x, yarea - linep2y, e.X, yarea - e.Y, "", RGBToLong(ColorButton.ForeColor.R, ColorButton.ForeColor.G, ColorButton.ForeColor.B), CLng(SpessButton.Tag))
                    ClearVarGraph()
                    If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra Then
                        dragtip = 0
                        area.Refresh()
                    End If
                    Trend3P_Click(Nothing, Nothing)

                End If

            ElseIf dragtip = 15 Then
                'basta trovare le coordinate da cancellare e passarle alla funzione di erase che provvede
                'ad azzerare il contenuto della variabile "Entita" che è un buffer di lavoro

                EraseEntityDB(e.X, yarea - e.Y)
                ' EraseEntityDB, called on the line above, received the click point already
                ' flipped to bottom-up y. Here dragtip is cleared unconditionally.
                ClearVarGraph()
                dragtip = 0
                area.Refresh()
                ' With flagnorepeat at 0 the delete tool is re-armed. The flag is then reset to 0
                ' whatever its value, so it affects only this release.
                If Not flagnorepeat Then
                    DeleteEnt_Click(Nothing, Nothing)
                End If
                flagnorepeat = 0


            ElseIf dragtip = 16 Then
                'se si è in procedura di inserimento di una Linea a SBALZO
                'creo un ToolTip 

                If linep1x = 0 And linep1y = 0 Then

                    ' Although its hint titles match the three-click tool 7, this tool completes
                    ' on the second click and stores LATU.
                    linep1x = e.X
                    linep1y = e.Y

                    'draw tooltip subito
                    tmptip.AutoPopDelay = 1000
                    tmptip.ToolTipTitle = "Inserisci una Trendline a doppio sbalzo:"
                    tmptip.IsBalloon = True
                    If PreferenzeGenerali.GraficoToolTip = True Then tmptip.SetToolTip(area, "Cliccare il secondo punto della Trendline")

                Else

                    CreaEntDB("LATU", linep1x, yarea - linep1y, e.X, yarea - e.Y, 0, 0, "", RGBToLong(ColorButton.ForeColor.R, ColorButton.ForeColor.G, ColorButton.ForeColor.B), CLng(SpessButton.Tag))
                    ClearVarGraph()
                    If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra Then
                        dragtip = 0
                        area.Refresh()
                    End If
                    Trend2PExt_Click(Nothing, Nothing)

                End If


            ElseIf dragtip = 17 Then
                'se è in progresso la modifica di un Entità
                If linep1x = 0 And linep1y = 0 Then
                    ' Entity edit. The first click records the grab point and the second the
                    ' destination. ModifyEntityDB gets both with y flipped. The tool always ends
                    ' on the second click, with no y-band test.
                    linep1x = e.X
                    linep1y = e.Y
                Else
                    ModifyEntityDB(linep1x, yarea - linep1y, e.X, yarea - e.Y)
                    ClearVarGraph()
                    dragtip = 0
                    area.Refresh()
                    ModifyEntity_Click(Nothing, Nothing)
                End If

            ElseIf dragtip = 18 Then

                ' Selects by the click point only; the same flagnorepeat rule as the delete tool
                ' decides whether SelectPTL_Click re-arms selection.
                SetTrendline(e.X, yarea - e.Y)
                ClearVarGraph()
                dragtip = 0
                area.Refresh()
                If Not flagnorepeat Then
                    SelectPTL_Click(Nothing, Nothing)
                End If
                flagnorepeat = 0

            ElseIf dragtip = 19 Then

                'Modifica Attributi dell'entità selezionata sempre del titolo selezionato

                Call ModifyAttrEntity(e.X, yarea - e.Y, RGBToLong(ColorButton.ForeColor.R, ColorButton.ForeColor.G, ColorButton.ForeColor.B), CLng(SpessButton.Tag))
                ' ModifyAttrEntity, called on the line above, gets the click point plus the
                ' current colour and thickness from the buttons. Selection is re-invoked
                ' unconditionally afterwards.
                ClearVarGraph()
                dragtip = 0
                area.Refresh()
                SelectPTL_Click(Nothing, Nothing)

            ElseIf dragtip = 20 Then
                'inserimento di un Nuovo SL o di un TP

                If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra And linep1x = 0 And linep1y = 0 Then

                    ' A new SLeTP row is created only for a click inside the ogy..ogy + hgra band
                    ' with no first point recorded; otherwise the release is ignored and dragtip
                    ' stays set. The operator and note defaults are overwritten below.
                    Dim tmpt1 As String
                    tmpt1 = "<"

                    Dim tmpt2 As String
                    tmpt2 = ""

                    Dim tmpnote As String
                    tmpnote = ""

                    ' The pixel is converted to a price as (bottom-up y − ogy) × scalayg + minass.
                    ' For example, with yarea 500, e.Y 200, ogy 50, scalayg 0.1 and minass 10:
                    ' (300 − 50) × 0.1 + 10 = 35.
                    tmpvalore = ((yarea - e.Y - ogy) * scalayg) + minass

                    ' The price is compared with the close of bar numval - stepdt, the highest
                    ' index the zoom and buy/sell branches accept. Above it the operator is ">",
                    ' equal gives "<=", and below gives "<". Because tmpvalore is a Single, the
                    ' equal case is only hit when the values match exactly.
                    If tmpvalore > VettDatiGiorno(numval - stepdt).Chiusura Then
                        tmpt1 = ">"
                        tmpnote = "Perforazione al Rialzo della Resistenza"
                    ElseIf tmpvalore = VettDatiGiorno(numval - stepdt).Chiusura Then
                        tmpt1 = "<="
                        tmpnote = "Raggiungimento o Rottura del Supporto"
                    ElseIf tmpvalore < VettDatiGiorno(numval - stepdt).Chiusura Then
                        tmpt1 = "<"
                        tmpnote = "Perforazione al Ribasso del Supporto"
                    End If

                    ' SetParSQL receives the values in the same order as the %n/%s/%b placeholders
                    ' in the statement. The row starts with Attivo -1 and Scattato 0.
                    cmdsql = "INSERT INTO SLeTP " & _
                            "(RNTitolo, Tipo, Valore, [Note], Attivo, Scattato) " & _
                            "VALUES (%n, %s, %n, %s, %b, %b) "
                    SetParSQL(cmdsql, _
                                 myrntitolo, _
                                 CheckBlank(tmpt1), _
                                 tmpvalore, _
                                 CheckBlank(tmpnote), _
                                 -1, _
                                 0)

                    ' The insert runs on DBConnessione2, the same connection every database branch
                    ' in this handler uses.
                    mycmd = New OleDbCommand

                    With mycmd
                        .Connection = DBConnessione2
                        .CommandType = CommandType.Text
                        .CommandText = cmdsql
                        .ExecuteNonQuery()
                    End With
                    mycmd = Nothing

                    ClearVarGraph()
                    dragtip = 0
                    area.Refresh()
                    NuovoSLTP_Click(Nothing, Nothing)

                End If

            ElseIf dragtip = 21 Then
                'modifica o Spostamento di un Sl o TP

                If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra Then

                    ' Moving an SL/TP needs two clicks inside the band. The first finds the row,
                    ' and the second writes its new value. Clicks outside the band are ignored and
                    ' the tool stays active.
                    If linep1x = 0 And linep1y = 0 Then

                        linep1x = e.X
                        ' This branch stores linep1y already flipped. Within this handler the
                        ' value only serves as the "first click done" marker.
                        linep1y = yarea - e.Y

                        tmpvalore = ((yarea - e.Y - ogy) * scalayg) + minass

                        mycmd = New OleDbCommand
                        mycmd.Connection = DBConnessione2
                        mycmd.CommandType = CommandType.Text

                        ' The query selects the SLeTP row of the current security whose Valore
                        ' lies nearest the clicked price, by ordering on ABS(price − Valore). For
                        ' a click at 35 with rows at 30 and 37, the row at 37 (distance 2) comes
                        ' first. Str always writes a period as the decimal separator and a leading
                        ' space for positive numbers, which Trim removes.
                        cmdsql = "SELECT TOP 1 SLeTP.RN, SLeTP.RNTitolo, SLeTP.Valore, " & _
                                                "ABS(" & Trim(Str(tmpvalore)) & "-SLeTP.Valore) AS Espr1 FROM SLeTP " & _
                                                "WHERE SLeTP.RNTitolo=" & Trim(Str(myrntitolo)) & " ORDER BY ABS(" & Trim(Str(tmpvalore)) & "-SLeTP.Valore) "
                        mycmd.CommandText = cmdsql

                        myda = New OleDbDataAdapter()
                        myda.SelectCommand = mycmd
                        myds = New DataSet()
                        myda.Fill(myds)

                        If myds.Tables(0).Rows.Count > 0 Then

                            ' Column 0 is RN. rnslotptmp carries it from this click to the UPDATE
                            ' on the next one, and only Rows(0) is used even when several rows
                            ' tie.
                            rnslotptmp = myds.Tables(0).Rows(0).Item(0)


                            'cliccare la nuova posizione
                            tmptip.AutoPopDelay = 1000
                            tmptip.ToolTipTitle = "Sposta un SL o TP:"
                            tmptip.IsBalloon = True
                            If PreferenzeGenerali.GraficoToolTip = True Then tmptip.SetToolTip(area, "Cliccare la nuova posizione dell'SL o TP")

                        Else

                            ' With no SL/TP for this security, the tool is abandoned entirely, and
                            ' the menu handler is not re-invoked.
                            MsgBox("Operazione annullata !!!  Nessun SL o TP presente in Archivio ...", MsgBoxStyle.Critical, PGLABEL)
                            ClearVarGraph()
                            dragtip = 0
                            area.Refresh()

                        End If

                        myds = Nothing
                        myda = Nothing
                        mycmd = Nothing

                    Else

                        ' The second click's price uses the same pixel-to-price formula as the
                        ' first, and only Valore of the row picked earlier changes.
                        tmpvalore = ((yarea - e.Y - ogy) * scalayg) + minass

                        cmdsql = "UPDATE SLeTP SET Valore=%n WHERE RN=%n "
                        SetParSQL(cmdsql, _
                                  tmpvalore, _
                                  rnslotptmp)

                        mycmd = New OleDbCommand

                        With mycmd
                            .Connection = DBConnessione2
                            .CommandType = CommandType.Text
                            .CommandText = cmdsql
                            .ExecuteNonQuery()
                        End With
                        mycmd = Nothing

                        ClearVarGraph()
                        dragtip = 0
                        area.Refresh()
                        SLTPMove_Click(Nothing, Nothing)

                    End If

                End If


            ElseIf dragtip = 22 Then
                'accensione o spegnimento di un Sl o TP

                If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra Then


                    ' Toggle active state. A single click finds the nearest SL/TP by the same
                    ' distance query and flips its Attivo flag at once.
                    If linep1x = 0 And linep1y = 0 Then

                        linep1x = e.X
                        linep1y = yarea - e.Y

                        tmpvalore = ((yarea - e.Y - ogy) * scalayg) + minass

                        mycmd = New OleDbCommand
                        mycmd.Connection = DBConnessione2
                        mycmd.CommandType = CommandType.Text

                        cmdsql = "SELECT TOP 1 SLeTP.RN, SLeTP.RNTitolo, SLeTP.Attivo, SLeTP.Valore, " & _
                                                "ABS(" & Trim(Str(tmpvalore)) & "-SLeTP.Valore) AS Espr1 FROM SLeTP " & _
                                                "WHERE SLeTP.RNTitolo=" & Trim(Str(myrntitolo)) & " ORDER BY ABS(" & Trim(Str(tmpvalore)) & "-SLeTP.Valore) "
                        mycmd.CommandText = cmdsql

                        myda = New OleDbDataAdapter()
                        myda.SelectCommand = mycmd
                        myds = New DataSet()
                        myda.Fill(myds)

                        If myds.Tables(0).Rows.Count > 0 Then

                            rnslotptmp = myds.Tables(0).Rows(0).Item(0)

                            Dim myActive As Integer
                            'Attivo
                            myActive = myds.Tables(0).Rows(0).Item(2)
                            ' Item(2) is Attivo, the third column in the SELECT list. The If flips
                            ' it, so a row read as true is written back as false and vice versa.
                            If myActive = True Then
                                myActive = False
                            Else
                                myActive = True
                            End If

                            cmdsql = "UPDATE SLeTP SET Attivo=%b WHERE RN=%n "
                            SetParSQL(cmdsql, _
                                      myActive, _
                                      rnslotptmp)

                            ' A second command object runs the UPDATE while mycmd and its adapter
                            ' from the SELECT are still referenced.
                            mmcmd = New OleDbCommand

                            With mmcmd
                                .Connection = DBConnessione2
                                .CommandType = CommandType.Text
                                .CommandText = cmdsql
                                .ExecuteNonQuery()
                            End With
                            mmcmd = Nothing

                            ClearVarGraph()
                            dragtip = 0
                            area.Refresh()
                            SLTPOnOff_Click(Nothing, Nothing)

                        Else

                            MsgBox("Operazione annullata !!!  Nessun SL o TP presente in Archivio ...", MsgBoxStyle.Critical, PGLABEL)
                            ClearVarGraph()
                            dragtip = 0
                            area.Refresh()

                        End If

                        myds = Nothing
                        myda = Nothing
                        mycmd = Nothing

                    End If


                End If

            ElseIf dragtip = 23 Then
                'Questo codice elimina uno SL o TP preciso
                If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra Then

                    ' Deletes the single SL/TP nearest the clicked price, found with the same
                    ' query as the move and toggle tools, in one click.
                    If linep1x = 0 And linep1y = 0 Then

                        linep1x = e.X
                        linep1y = yarea - e.Y

                        tmpvalore = ((yarea - e.Y - ogy) * scalayg) + minass

                        mycmd = New OleDbCommand
                        mycmd.Connection = DBConnessione2
                        mycmd.CommandType = CommandType.Text

                        cmdsql = "SELECT TOP 1 SLeTP.RN, SLeTP.RNTitolo, SLeTP.Valore, " & _
                                                "ABS(" & Trim(Str(tmpvalore)) & "-SLeTP.Valore) AS Espr1 FROM SLeTP " & _
                                                "WHERE SLeTP.RNTitolo=" & Trim(Str(myrntitolo)) & " ORDER BY ABS(" & Trim(Str(tmpvalore)) & "-SLeTP.Valore) "
                        mycmd.CommandText = cmdsql

                        myda = New OleDbDataAdapter()
                        myda.SelectCommand = mycmd
                        myds = New DataSet()
                        myda.Fill(myds)

                        If myds.Tables(0).Rows.Count > 0 Then

                            rnslotptmp = myds.Tables(0).Rows(0).Item(0)

                            cmdsql = "DELETE FROM SLeTP WHERE RN=%n "
                            SetParSQL(cmdsql, _
                                      rnslotptmp)

                            mmcmd = New OleDbCommand

                            With mmcmd
                                .Connection = DBConnessione2
                                .CommandType = CommandType.Text
                                .CommandText = cmdsql
                                .ExecuteNonQuery()
                            End With
                            mmcmd = Nothing

                            ClearVarGraph()
                            dragtip = 0
                            area.Refresh()
                            EliminaUnoStopLossOTakeProfitToolStripMenuItem_Click(Nothing, Nothing)

                        Else

                            MsgBox("Operazione annullata !!!  Nessun SL o TP presente in Archivio ...", MsgBoxStyle.Critical, PGLABEL)
                            ClearVarGraph()
                            dragtip = 0
                            area.Refresh()

                        End If

                        myds = Nothing
                        myda = Nothing
                        mycmd = Nothing

                    End If


                End If
            ElseIf dragtip = 24 Then
                'effttuo in zoom dell'area grafica fra le date date evidenziate dal cursore

                If linep1x = 0 And linep1y = 0 Then
                    ' Zoom by dates. The first click's bar date goes into t_data1 and the second's
                    ' into t_data2.
                    linep1x = e.X
                    linep1y = yarea - e.Y

                    'draw tooltip subito
                    tmptip.AutoPopDelay = 1000
                    tmptip.ToolTipTitle = "Seleziona una finestra temporale da ingrandire:"
                    tmptip.IsBalloon = True
                    If PreferenzeGenerali.GraficoToolTip = True Then tmptip.SetToolTip(area, "Cliccare il secondo punto della zona da ingrandire")

                    ' The column is mapped to a bar index as round((e.X − ogx) × scalax) + (numval
                    ' − numval2 − stepdt). For example, ogx 40, e.X 240 and scalax 0.5 give 100.
                    ' With numval 1000, numval2 300 and stepdt 0 the index is 800, which is
                    ' accepted because it is above 700 and at most 1000. A click at exactly ogx
                    ' gives the lower bound itself and is rejected by the strict >.
                    razionalex = CInt((e.X - ogx) * scalax)
                    razionalex = razionalex + (numval - numval2 - stepdt)

                    If razionalex > numval - numval2 - stepdt And razionalex <= numval - stepdt Then

                        ' flagregen is lowered during the assignment and raised afterwards, so any
                        ' handler that runs while Value changes sees False.
                        flagregen = False
                        t_data1.Value = VettDatiGiorno(razionalex).Data
                        flagregen = True

                    End If

                Else

                    razionalex = CInt((e.X - ogx) * scalax)
                    razionalex = razionalex + (numval - numval2 - stepdt)

                    If razionalex > numval - numval2 - stepdt And razionalex <= numval - stepdt Then

                        flagregen = False
                        t_data2.Value = VettDatiGiorno(razionalex).Data
                        flagregen = True

                    End If

                    ' The zoom tool ends on the second click even when that index is out of range,
                    ' in which case t_data2 keeps its old date.
                    ClearVarGraph()
                    dragtip = 0
                    area.Refresh()

                End If


            ElseIf dragtip = 25 Then

                If linep1x = 0 And linep1y = 0 Then

                    linep1x = e.X
                    linep1y = e.Y
                    ' origyfib keeps the first click's raw top-down y alongside linep1y.
                    origyfib = e.Y

                    'draw tooltip subito
                    tmptip.AutoPopDelay = 1000
                    tmptip.ToolTipTitle = "Inserisci Linee di Fibonacci:"
                    tmptip.IsBalloon = True
                    If PreferenzeGenerali.GraficoToolTip = True Then tmptip.SetToolTip(area, "Cliccare il punto del Minimo per i Ritracciamenti")

                Else

                    CreaEntDB("RFIB", linep1x, yarea - linep1y, e.X, yarea - e.Y, 0, 0, "", RGBToLong(ColorButton.ForeColor.R, ColorButton.ForeColor.G, ColorButton.ForeColor.B), CLng(SpessButton.Tag))
                    ClearVarGraph()
                    If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra Then
                        dragtip = 0
                        area.Refresh()
                    End If

                End If

            ElseIf dragtip = 26 Then

                If linep1x = 0 And linep1y = 0 Then

                    ' Fibonacci fan (FGAN): same two-click flow as the retracement tool, also
                    ' keeping origyfib.
                    linep1x = e.X
                    linep1y = e.Y
                    origyfib = e.Y

                    'draw tooltip subito
                    tmptip.AutoPopDelay = 1000
                    tmptip.ToolTipTitle = "Inserisci Fan di Fibonacci:"
                    tmptip.IsBalloon = True
                    If PreferenzeGenerali.GraficoToolTip = True Then tmptip.SetToolTip(area, "Cliccare il punto del Massimo per tracciare i Fan")

                Else

                    CreaEntDB("FGAN", linep1x, yarea - linep1y, e.X, yarea - e.Y, 0, 0, "", RGBToLong(ColorButton.ForeColor.R, ColorButton.ForeColor.G, ColorButton.ForeColor.B), CLng(SpessButton.Tag))
                    ClearVarGraph()
                    If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra Then
                        dragtip = 0
                        area.Refresh()
                    End If

                End If

            ElseIf dragtip = 27 Then

                'funzionalità che prevede di cliccare un punto sul Bar e definire  se si tratta di un bar di apertura o chiusura
                'da grafico possiamo inserire valori controllandone la plausibilità in base alle alzate sul Chart 

                If rnportafoglio = 0 Then

                    ' If no portfolio is open, a modal selection dialog is shown first.
                    ' rnportafoglio is checked again right after, so the operation goes ahead when
                    ' a portfolio is open by then.
                    My.Forms.f_openport.ShowDialog()

                End If


                If rnportafoglio <> 0 Then

                    If myrntitolo <> 0 Then
                        ' The bar under the cursor is found with the same index formula as the
                        ' zoom tool. Clicks with no current security or outside the accepted range
                        ' open no dialog.
                        razionalex = CInt((e.X - ogx) * scalax)
                        razionalex = razionalex + (numval - numval2 - stepdt)


                        If razionalex > numval - numval2 - stepdt And razionalex <= numval - stepdt Then

                            tmppart = VettDatiGiorno(razionalex).Data

                            ' The bar's date and the price at the click row are placed in dtoperaz
                            ' and pzoperaz, and rntitolo is set, before the modal f_acquisto
                            ' opens. The dialog is disposed as soon as it closes.
                            dtoperaz = tmppart
                            pzoperaz = ((yarea - e.Y - ogy) * scalayg) + minass

                            rntitolo = myrntitolo

                            myacquisto = New f_acquisto
                            myacquisto.ShowDialog()
                            myacquisto.Dispose()

                        End If


                    End If

                Else

                    MsgBox("Non è stato aperto alcun Portafoglio quindi non è possibile creare Operazioni Buy/Sell." & vbCrLf & _
                    "ripetere l'operazione e selezionare un Portafoglio !!!", MsgBoxStyle.Critical, PGLABEL)

                End If

                ' After the buy/sell attempt, or the message when no portfolio was chosen, the
                ' tool is cleared only for clicks in the band. OperazioneBuySell_Click runs in
                ' every case.
                If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra Then
                    dragtip = 0
                    area.Refresh()
                End If

                OperazioneBuySell_Click(Nothing, Nothing)

            ElseIf dragtip = 28 Then

            End If


        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then

        End If

        ' A nonzero flagscrollarea marks a pending divider drag ending at posyscroll. It is
        ' cleared first so the new layout is applied once, for whichever button was released.
        If flagscrollarea Then

            flagscrollarea = 0

            ' Divider type 1 sets the indicator pane to posyscroll as a percentage of yarea. For
            ' example, posyscroll 120 with yarea 600 gives 20. The price pane takes what remains:
            ' 100 − 20 − volume 15 = 65. The pane is floored at 3 but has no upper cap. Screen
            ' default 1 saves to GraficoTitoli and 2 to GraficoFondi; any other value leaves the
            ' percentages unchanged.
            If tipscrollarea = 1 Then
                'aumento dimensione Area prezzi
                If PreferenzeGenerali.GraficoScreenDefault = 1 Then
                    GraficoAvanzato.AreaPercentualeYIndicatore = (posyscroll / (yarea / 100))

                    If GraficoAvanzato.AreaPercentualeYIndicatore < 3 Then GraficoAvanzato.AreaPercentualeYIndicatore = 3
                    PreferenzeGenerali.GraficoTitoli.AreaPercentualeYIndicatore = GraficoAvanzato.AreaPercentualeYIndicatore

                    GraficoAvanzato.AreaPercentualeYGrafico = 100 - GraficoAvanzato.AreaPercentualeYIndicatore - GraficoAvanzato.AreaPercentualeYVolume
                    PreferenzeGenerali.GraficoTitoli.AreaPercentualeYGrafico = GraficoAvanzato.AreaPercentualeYGrafico

                ElseIf PreferenzeGenerali.GraficoScreenDefault = 2 Then

                    GraficoAvanzato.AreaPercentualeYIndicatore = (posyscroll / (yarea / 100))
                    If GraficoAvanzato.AreaPercentualeYIndicatore < 3 Then GraficoAvanzato.AreaPercentualeYIndicatore = 3
                    PreferenzeGenerali.GraficoFondi.AreaPercentualeYIndicatore = GraficoAvanzato.AreaPercentualeYIndicatore

                    GraficoAvanzato.AreaPercentualeYGrafico = 100 - GraficoAvanzato.AreaPercentualeYIndicatore - GraficoAvanzato.AreaPercentualeYVolume
                    PreferenzeGenerali.GraficoFondi.AreaPercentualeYGrafico = GraficoAvanzato.AreaPercentualeYGrafico

                End If


            ElseIf tipscrollarea = 2 Then
                'aumento dimensione Area Volumi
                If PreferenzeGenerali.GraficoScreenDefault = 1 Then
                    ' Divider type 2 measures the volume pane from the bottom, as (yarea −
                    ' posyscroll) / (yarea / 100). With yarea 600 and posyscroll 510 this is 15.
                    ' It is floored at 3, and the price pane again takes the remainder.
                    GraficoAvanzato.AreaPercentualeYVolume = ((yarea - posyscroll) / (yarea / 100))
                    If GraficoAvanzato.AreaPercentualeYVolume < 3 Then GraficoAvanzato.AreaPercentualeYVolume = 3
                    PreferenzeGenerali.GraficoTitoli.AreaPercentualeYVolume = GraficoAvanzato.AreaPercentualeYVolume
                    GraficoAvanzato.AreaPercentualeYGrafico = 100 - GraficoAvanzato.AreaPercentualeYIndicatore - GraficoAvanzato.AreaPercentualeYVolume
                    PreferenzeGenerali.GraficoTitoli.AreaPercentualeYGrafico = GraficoAvanzato.AreaPercentualeYGrafico
                ElseIf PreferenzeGenerali.GraficoScreenDefault = 2 Then
                    GraficoAvanzato.AreaPercentualeYVolume = ((yarea - posyscroll) / (yarea / 100))
                    If GraficoAvanzato.AreaPercentualeYVolume < 3 Then GraficoAvanzato.AreaPercentualeYVolume = 3
                    PreferenzeGenerali.GraficoFondi.AreaPercentualeYVolume = GraficoAvanzato.AreaPercentualeYVolume
                    GraficoAvanzato.AreaPercentualeYGrafico = 100 - GraficoAvanzato.AreaPercentualeYIndicatore - GraficoAvanzato.AreaPercentualeYVolume
                    PreferenzeGenerali.GraficoFondi.AreaPercentualeYGrafico = GraficoAvanzato.AreaPercentualeYGrafico
                End If
            End If

            ' The repaint draws the panes with the new percentages whichever screen default
            ' applied.
            area.Refresh()

        End If

    End Sub


#End Region

End Class
