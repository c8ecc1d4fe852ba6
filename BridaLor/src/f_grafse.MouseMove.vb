' Tracks the pointer over the chart area and gives live feedback. It switches the cursor near pane
' boundaries and pans the visible date range while the middle button is held. It draws a
' crosshair, rubber-band lines or a selection frame chosen by dragtip, and rewrites the form title
' with the date and value under the pointer. All feedback uses reversible (XOR) screen drawing, so
' a shape is erased by drawing it again at the position kept in xprec and yprec, where -1 means
' nothing is drawn yet. Anchors linep1x/linep1y and linep2x/linep2y use 0 for unset, and pane
' tests use heights above the bottom, yarea - e.Y.
Imports System.Math
Imports Ionic.Zip
Partial Public Class f_grafse
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every pointer move over area; e.X and e.Y are in area's client coordinates with y
    ''' growing downward, which is why every pane test converts them to a height with yarea - e.Y.
    ''' </summary>
    Private Sub area_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles area.MouseMove
        ' The pointer counts as on a boundary within 2 pixels of y = yarea - CInt(oiy - hind / 2),
        ' the lower edge of the indicator band, or within 1 pixel of y = yarea - CInt(ogy), the
        ' base of the price pane. Example: yarea 500, oiy 100 and hind 40 give 500 - 80 = 420, so
        ' y from 418 to 422 shows the resize cursor.
        If (e.Y >= yarea - CInt(oiy - hind / 2) - 2 And e.Y <= yarea - CInt(oiy - hind / 2) + 2) Or (e.Y >= yarea - CInt(ogy) - 1 And e.Y <= yarea - CInt(ogy) + 1) Then
            area.Cursor = Cursors.SizeNS
        Else
            area.Cursor = Cursors.Cross
        End If
        ' While a scroll drag is flagged, the latest y is stored in posyscroll and the resize
        ' cursor overrides whatever the boundary test chose.
        If flagscrollarea Then
            posyscroll = e.Y
            area.Cursor = Cursors.SizeNS
        End If
        ' numval - numval2 - stepdt is the bar index that x = ogx maps to. When it is negative the
        ' method returns here, so no panning, drawing or title update happens, although the cursor
        ' shape above has already been set.
        If numval - numval2 - stepdt < 0 Then Exit Sub
        ' altazero receives the angle in degrees used only in the price pane text; cprec is used
        ' first for the bar under the previous pan x and later reused for the bar under the
        ' pointer.
        Dim altazero As Double
        Dim cprec As Integer
        ' Middle-button pan: the bars under the previous pan x and the current x are turned into
        ' dates, and both ends of the date range move by their day difference in the opposite
        ' direction, so the chart follows the pointer. Nothing happens while valxperpan is 0.
        If e.Button = System.Windows.Forms.MouseButtons.Middle And valxperpan <> 0 Then
            ' flagregen stays False for the whole time the two date bounds are being changed and
            ' is set back to True just before area.Refresh.
            flagregen = False
            ' datain defaults to the start of the range and is replaced by a bar date only when
            ' the previous x falls on a bar after the base index; beyond the last bar it is
            ' clamped to the date at numval - stepdt.
            Dim datain As Object = t_data1.Value
            ' The pixel offset from ogx times scalax gives the index offset from the base.
            ' Example: base 200, scalax 0.5 and valxperpan - ogx = 40 give 20, so cprec is 220 and
            ' the date comes from VettDatiGiorno(220). CInt rounds halves to the even whole
            ' number.
            cprec = CInt(CSng((valxperpan - ogx) * scalax)) + (numval - numval2 - stepdt)
            ' A previous x that maps to the base index or earlier keeps the default t_data1 value.
            If cprec > numval - numval2 - stepdt And cprec <= numval - stepdt Then
                datain = VettDatiGiorno(cprec).Data
            Else
                If cprec > numval - stepdt Then
                    datain = VettDatiGiorno(numval - stepdt).Data
                End If
            End If
            ' datafi defaults to the end of the range and is resolved from the current x with the
            ' same bounds and clamping as datain.
            Dim datafi As Object = t_data2.Value
            Dim cakt As Integer = CInt(CSng((e.X - ogx) * scalax)) + (numval - numval2 - stepdt)
            If cakt > numval - numval2 - stepdt And cakt <= numval - stepdt Then
                datafi = VettDatiGiorno(cakt).Data
            Else
                If cakt > numval - stepdt Then
                    datafi = VettDatiGiorno(numval - stepdt).Data
                End If
            End If
            ' Left of the plot origin the end date is forced to the range start, so a drag past
            ' the left edge is measured against t_data1.
            If e.X < ogx Then
                datafi = t_data1.Value
            End If
            ' difpan is the signed day count from the previous date to the current one. Moving
            ' onto a bar 3 days later gives 3, and both bounds then move 3 days earlier; since
            ' both get the same shift, the range keeps its length.
            Dim difpan As Integer = DateDiff(DateInterval.Day, CDate(datain), CDate(datafi))
            t_data2.Value = DateAdd(DateInterval.Day, -difpan, t_data2.Value)
            t_data1.Value = DateAdd(DateInterval.Day, -difpan, t_data1.Value)
            flagregen = True
            area.Refresh()
            ' The current x becomes the start of the next pan step, so each event shifts the range
            ' only by the movement since the previous event.
            valxperpan = e.X
        End If
        ' Left-button crosshair, shown only while no first anchor is set, curcro is nonzero and
        ' dragtip is not 8, 9, 15, 17, 18 or 19. The horizontal line spans the plot from ogx to
        ' ogx + lgra; the vertical one spans heights from ovy up to oiy + hind / 2.
        If e.Button = System.Windows.Forms.MouseButtons.Left And linep1x = 0 And linep1y = 0 And dragtip <> 8 And dragtip <> 9 And dragtip <> 15 And dragtip <> 17 And dragtip <> 18 And dragtip <> 19 AndAlso curcro <> 0 Then
            Dim velo As Point
            Dim velo2 As Point
            ' When a crosshair was drawn before (xprec is not -1), it is drawn again at the old
            ' position first; reversible drawing inverts pixels, so this second draw restores them
            ' and erases the old lines.
            If xprec <> -1 Then
                ' Each point is shifted by area.Left and area.Top into the form's client space and
                ' then converted with the form's PointToScreen, because DrawReversibleLine takes
                ' screen coordinates.
                velo.X = ogx + area.Left
                velo.Y = yprec + area.Top
                velo = PointToScreen(velo)
                velo2.X = ogx + lgra + area.Left
                velo2.Y = yprec + area.Top
                velo2 = PointToScreen(velo2)
                ' AssiColore is turned into a color with Color.FromArgb as a packed ARGB integer;
                ' the erase and the new draw use the same color so the two inversions cancel.
                System.Windows.Forms.ControlPaint.DrawReversibleLine(velo, velo2, Color.FromArgb(GraficoAvanzato.AssiColore))
                velo.X = xprec + area.Left
                velo.Y = CInt(yarea - ovy) + area.Top
                velo = PointToScreen(velo)
                velo2.X = xprec + area.Left
                velo2.Y = CInt(yarea - (oiy + hind / 2)) + area.Top
                velo2 = PointToScreen(velo2)
                System.Windows.Forms.ControlPaint.DrawReversibleLine(velo, velo2, Color.FromArgb(GraficoAvanzato.AssiColore))
            End If
            ' The new horizontal line runs through the pointer height across the full plot width.
            velo.X = ogx + area.Left
            velo.Y = e.Y + area.Top
            velo = PointToScreen(velo)
            velo2.X = ogx + lgra + area.Left
            velo2.Y = e.Y + area.Top
            velo2 = PointToScreen(velo2)
            System.Windows.Forms.ControlPaint.DrawReversibleLine(velo, velo2, Color.FromArgb(GraficoAvanzato.AssiColore))
            ' The new vertical line runs through the pointer x from the volume base at ovy to the
            ' top of the indicator band.
            velo.X = e.X + area.Left
            velo.Y = CInt(yarea - ovy) + area.Top
            velo = PointToScreen(velo)
            velo2.X = e.X + area.Left
            velo2.Y = CInt(yarea - (oiy + hind / 2)) + area.Top
            velo2 = PointToScreen(velo2)
            System.Windows.Forms.ControlPaint.DrawReversibleLine(velo, velo2, Color.FromArgb(GraficoAvanzato.AssiColore))
            ' These are the coordinates the next move uses to erase the pair just drawn.
            xprec = e.X
            yprec = e.Y
        End If
        ' Same crosshair drawing as the block above, used for tool 21 once its first anchor
        ' exists. The anchor tests of the two blocks exclude each other, so at most one of them
        ' runs per move.
        If e.Button = System.Windows.Forms.MouseButtons.Left And linep1x <> 0 And linep1y <> 0 And dragtip = 21 AndAlso curcro <> 0 Then
            Dim velo As Point
            Dim velo2 As Point
            ' As in the first crosshair block, the old pair is erased before the new pair is drawn
            ' at the pointer.
            If xprec <> -1 Then
                velo.X = ogx + area.Left
                velo.Y = yprec + area.Top
                velo = PointToScreen(velo)
                velo2.X = ogx + lgra + area.Left
                velo2.Y = yprec + area.Top
                velo2 = PointToScreen(velo2)
                System.Windows.Forms.ControlPaint.DrawReversibleLine(velo, velo2, Color.FromArgb(GraficoAvanzato.AssiColore))
                velo.X = xprec + area.Left
                velo.Y = CInt(yarea - ovy) + area.Top
                velo = PointToScreen(velo)
                velo2.X = xprec + area.Left
                velo2.Y = CInt(yarea - (oiy + hind / 2)) + area.Top
                velo2 = PointToScreen(velo2)
                System.Windows.Forms.ControlPaint.DrawReversibleLine(velo, velo2, Color.FromArgb(GraficoAvanzato.AssiColore))
            End If
            velo.X = ogx + area.Left
            velo.Y = e.Y + area.Top
            velo = PointToScreen(velo)
            velo2.X = ogx + lgra + area.Left
            velo2.Y = e.Y + area.Top
            velo2 = PointToScreen(velo2)
            System.Windows.Forms.ControlPaint.DrawReversibleLine(velo, velo2, Color.FromArgb(GraficoAvanzato.AssiColore))
            velo.X = e.X + area.Left
            velo.Y = CInt(yarea - ovy) + area.Top
            velo = PointToScreen(velo)
            velo2.X = e.X + area.Left
            velo2.Y = CInt(yarea - (oiy + hind / 2)) + area.Top
            velo2 = PointToScreen(velo2)
            System.Windows.Forms.ControlPaint.DrawReversibleLine(velo, velo2, Color.FromArgb(GraficoAvanzato.AssiColore))
            xprec = e.X
            yprec = e.Y
        End If
        ' The tool branches test only dragtip and the anchors, not the mouse button, so these
        ' previews follow the pointer whether or not a button is held. When a branch's anchor test
        ' fails, it only records the pointer in xprec and yprec.
        If dragtip = 1 Then
            ' Tool 1 draws a line from the first anchor to the pointer. Here the new line is drawn
            ' first and the previous one is erased after it.
            If linep1x <> 0 And linep1y <> 0 Then
                Dim velo As Point
                Dim velo2 As Point
                velo.X = CInt(linep1x + area.Left)
                velo.Y = CInt(linep1y + area.Top)
                velo = PointToScreen(velo)
                velo2.X = e.X + area.Left
                velo2.Y = e.Y + area.Top
                velo2 = PointToScreen(velo2)
                ' The color is the inverse of ColorButton.ForeColor channel by channel with alpha
                ' 0; a fore color of (255, 200, 0) gives (0, 55, 255). The erase call below uses
                ' the same expression, so the two draws cancel.
                System.Windows.Forms.ControlPaint.DrawReversibleLine(velo, velo2, Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
                If xprec <> -1 Then
                    velo.X = CInt(linep1x + area.Left)
                    velo.Y = CInt(linep1y + area.Top)
                    velo = PointToScreen(velo)
                    velo2.X = xprec + area.Left
                    velo2.Y = yprec + area.Top
                    velo2 = PointToScreen(velo2)
                    System.Windows.Forms.ControlPaint.DrawReversibleLine(velo, velo2, Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
                End If
                ' xprec and yprec are updated in both branches, so they always hold the latest
                ' pointer position, drawn or not.
                xprec = e.X
                yprec = e.Y
            Else
                xprec = e.X
                yprec = e.Y
            End If
        Else
            ' Tool 4 previews a horizontal segment at the anchor height, and only while the second
            ' anchor is still unset.
            If dragtip = 4 Then
                If linep1x <> 0 And linep1y <> 0 And linep2x = 0 And linep2y = 0 Then
                    Dim velo As Point
                    Dim velo2 As Point
                    ' The left end extends past the anchor by half the distance to the pointer:
                    ' anchor x 100 and pointer x 160 give a segment from 70 to 160. With the
                    ' pointer at 40 the start is 100 + 30 = 130 and the segment runs back to 40.
                    velo.X = CInt(linep1x - (e.X - linep1x) / 2 + area.Left)
                    velo.Y = CInt(linep1y + area.Top)
                    velo = PointToScreen(velo)
                    velo2.X = e.X + area.Left
                    velo2.Y = CInt(linep1y + area.Top)
                    velo2 = PointToScreen(velo2)
                    System.Windows.Forms.ControlPaint.DrawReversibleLine(velo, velo2, Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
                    If xprec <> -1 Then
                        ' The erase uses the same formula with xprec, so with linep1x unchanged it
                        ' rebuilds exactly the segment drawn on the previous move.
                        velo.X = CInt(linep1x - (xprec - linep1x) / 2 + area.Left)
                        velo.Y = CInt(linep1y + area.Top)
                        velo = PointToScreen(velo)
                        velo2.X = xprec + area.Left
                        velo2.Y = CInt(linep1y + area.Top)
                        velo2 = PointToScreen(velo2)
                        System.Windows.Forms.ControlPaint.DrawReversibleLine(velo, velo2, Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
                    End If
                    xprec = e.X
                    yprec = e.Y
                Else
                    xprec = e.X
                    yprec = e.Y
                End If
            Else
                ' Tool 5 is the vertical counterpart of tool 4: a segment at the anchor x from
                ' linep1y - (e.Y - linep1y) / 2 to the pointer height. Anchor y 200 and pointer y
                ' 260 give a segment from 170 to 260.
                If dragtip = 5 Then
                    If linep1x <> 0 And linep1y <> 0 And linep2x = 0 And linep2y = 0 Then
                        Dim velo As Point
                        Dim velo2 As Point
                        velo.X = CInt(linep1x + area.Left)
                        velo.Y = CInt(linep1y - (e.Y - linep1y) / 2 + area.Top)
                        velo = PointToScreen(velo)
                        velo2.X = CInt(linep1x + area.Left)
                        velo2.Y = e.Y + area.Top
                        velo2 = PointToScreen(velo2)
                        System.Windows.Forms.ControlPaint.DrawReversibleLine(velo, velo2, Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
                        If xprec <> -1 Then
                            velo.X = CInt(linep1x + area.Left)
                            velo.Y = CInt(linep1y - (yprec - linep1y) / 2 + area.Top)
                            velo = PointToScreen(velo)
                            velo2.X = CInt(linep1x + area.Left)
                            velo2.Y = yprec + area.Top
                            velo2 = PointToScreen(velo2)
                            System.Windows.Forms.ControlPaint.DrawReversibleLine(velo, velo2, Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
                        End If
                        xprec = e.X
                        yprec = e.Y
                    Else
                        xprec = e.X
                        yprec = e.Y
                    End If
                Else
                    ' Tool 7 draws the same anchor-to-pointer line as tool 1, but only while the
                    ' second anchor is unset.
                    If dragtip = 7 Then
                        If linep1x <> 0 And linep1y <> 0 And linep2x = 0 And linep2y = 0 Then
                            Dim velo As Point
                            Dim velo2 As Point
                            velo.X = CInt(linep1x + area.Left)
                            velo.Y = CInt(linep1y + area.Top)
                            velo = PointToScreen(velo)
                            velo2.X = e.X + area.Left
                            velo2.Y = e.Y + area.Top
                            velo2 = PointToScreen(velo2)
                            System.Windows.Forms.ControlPaint.DrawReversibleLine(velo, velo2, Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
                            If xprec <> -1 Then
                                velo.X = CInt(linep1x + area.Left)
                                velo.Y = CInt(linep1y + area.Top)
                                velo = PointToScreen(velo)
                                velo2.X = xprec + area.Left
                                velo2.Y = yprec + area.Top
                                velo2 = PointToScreen(velo2)
                                System.Windows.Forms.ControlPaint.DrawReversibleLine(velo, velo2, Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
                            End If
                            xprec = e.X
                            yprec = e.Y
                        Else
                            xprec = e.X
                            yprec = e.Y
                        End If
                    Else
                        ' Tool 8 needs no anchor: it draws a horizontal line across the plot width
                        ' at the pointer height and erases the one at yprec. Tool 8 is excluded
                        ' from the crosshair block, so the two never draw at the same height.
                        If dragtip = 8 Then
                            Dim velo As Point
                            Dim velo2 As Point
                            velo.X = ogx + area.Left
                            velo.Y = e.Y + area.Top
                            velo = PointToScreen(velo)
                            velo2.X = ogx + lgra + area.Left
                            velo2.Y = e.Y + area.Top
                            velo2 = PointToScreen(velo2)
                            System.Windows.Forms.ControlPaint.DrawReversibleLine(velo, velo2, Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
                            If xprec <> -1 Then
                                velo.X = ogx + area.Left
                                velo.Y = yprec + area.Top
                                velo = PointToScreen(velo)
                                velo2.X = ogx + lgra + area.Left
                                velo2.Y = yprec + area.Top
                                velo2 = PointToScreen(velo2)
                                System.Windows.Forms.ControlPaint.DrawReversibleLine(velo, velo2, Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
                            End If
                            xprec = e.X
                            yprec = e.Y
                        Else
                            ' Tool 9 draws a vertical line at the pointer x over the whole area
                            ' height, from y 0 to yarea, not just between the panes as the
                            ' crosshair does.
                            If dragtip = 9 Then
                                Dim velo As Point
                                Dim velo2 As Point
                                velo.X = e.X + area.Left
                                velo.Y = 0 + area.Top
                                velo = PointToScreen(velo)
                                velo2.X = e.X + area.Left
                                velo2.Y = 0 + yarea + area.Top
                                velo2 = PointToScreen(velo2)
                                System.Windows.Forms.ControlPaint.DrawReversibleLine(velo, velo2, Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
                                If xprec <> -1 Then
                                    velo.X = xprec + area.Left
                                    velo.Y = 0 + area.Top
                                    velo = PointToScreen(velo)
                                    velo2.X = xprec + area.Left
                                    velo2.Y = 0 + yarea + area.Top
                                    velo2 = PointToScreen(velo2)
                                    System.Windows.Forms.ControlPaint.DrawReversibleLine(velo, velo2, Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
                                End If
                                xprec = e.X
                                yprec = e.Y
                            Else
                                ' Tool 10 previews a dashed selection frame whose corners are the
                                ' first anchor and the pointer.
                                If dragtip = 10 Then
                                    If linep1x <> 0 And linep1y <> 0 Then
                                        Dim velo, velo2 As Point
                                        velo.X = CInt(linep1x + area.Left)
                                        velo.Y = CInt(linep1y + area.Top)
                                        velo = PointToScreen(velo)
                                        velo2.X = e.X + area.Left
                                        velo2.Y = e.Y + area.Top
                                        velo2 = PointToScreen(velo2)
                                        ' rectsel is built from the converted screen points, so
                                        ' the frame is placed in screen coordinates as
                                        ' DrawReversibleFrame needs.
                                        Dim rectsel As Rectangle
                                        ' The corners are ordered so the rectangle starts at the
                                        ' smaller coordinate and has a non-negative size. Corners
                                        ' (300, 200) and (250, 260) give X 250, width 50, Y 200,
                                        ' height 60.
                                        If velo.X < velo2.X Then
                                            rectsel.X = velo.X
                                            rectsel.Width = velo2.X - velo.X
                                        Else
                                            rectsel.X = velo2.X
                                            rectsel.Width = velo.X - velo2.X
                                        End If
                                        If velo.Y < velo2.Y Then
                                            rectsel.Y = velo.Y
                                            rectsel.Height = velo2.Y - velo.Y
                                        Else
                                            rectsel.Y = velo2.Y
                                            rectsel.Height = velo.Y - velo2.Y
                                        End If
                                        ' The frame for the current corner is drawn, and the frame
                                        ' for the previous corner is drawn again, to erase it, only
                                        ' when a previous position exists. Both use the dashed style
                                        ' and the same color so a redraw cancels.
                                        ControlPaint.DrawReversibleFrame(rectsel, Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B), FrameStyle.Dashed)
                                        If xprec <> -1 Then
                                            velo.X = CInt(linep1x + area.Left)
                                            velo.Y = CInt(linep1y + area.Top)
                                            velo = PointToScreen(velo)
                                            velo2.X = xprec + area.Left
                                            velo2.Y = yprec + area.Top
                                            velo2 = PointToScreen(velo2)
                                            ' The previous frame is rebuilt from the anchor and
                                            ' xprec/yprec with the same ordering, so it matches
                                            ' the frame drawn on the last move.
                                            If velo.X < velo2.X Then
                                                rectsel.X = velo.X
                                                rectsel.Width = velo2.X - velo.X
                                            Else
                                                rectsel.X = velo2.X
                                                rectsel.Width = velo.X - velo2.X
                                            End If
                                            If velo.Y < velo2.Y Then
                                                rectsel.Y = velo.Y
                                                rectsel.Height = velo2.Y - velo.Y
                                            Else
                                                rectsel.Y = velo2.Y
                                                rectsel.Height = velo.Y - velo2.Y
                                            End If
                                            ControlPaint.DrawReversibleFrame(rectsel, Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B), FrameStyle.Dashed)
                                        End If
                                        ' The frame just drawn is the one erased on the next move.
                                        xprec = e.X
                                        yprec = e.Y
                                    Else
                                        xprec = e.X
                                        yprec = e.Y
                                    End If
                                Else
                                    ' Tool 11 draws the anchor-to-pointer line like tool 1, with
                                    ' no test on the second anchor.
                                    If dragtip = 11 Then
                                        If linep1x <> 0 And linep1y <> 0 Then
                                            Dim velo As Point
                                            Dim velo2 As Point
                                            velo.X = CInt(linep1x + area.Left)
                                            velo.Y = CInt(linep1y + area.Top)
                                            velo = PointToScreen(velo)
                                            velo2.X = e.X + area.Left
                                            velo2.Y = e.Y + area.Top
                                            velo2 = PointToScreen(velo2)
                                            System.Windows.Forms.ControlPaint.DrawReversibleLine(velo, velo2, Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
                                            If xprec <> -1 Then
                                                velo.X = CInt(linep1x + area.Left)
                                                velo.Y = CInt(linep1y + area.Top)
                                                velo = PointToScreen(velo)
                                                velo2.X = xprec + area.Left
                                                velo2.Y = yprec + area.Top
                                                velo2 = PointToScreen(velo2)
                                                System.Windows.Forms.ControlPaint.DrawReversibleLine(velo, velo2, Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
                                            End If
                                            xprec = e.X
                                            yprec = e.Y
                                        Else
                                            xprec = e.X
                                            yprec = e.Y
                                        End If
                                    Else
                                        ' Tool 12 repeats the tool 7 preview: a line from the
                                        ' first anchor to the pointer while the second anchor is
                                        ' unset.
                                        If dragtip = 12 Then
                                            If linep1x <> 0 And linep1y <> 0 And linep2x = 0 And linep2y = 0 Then
                                                Dim velo As Point
                                                Dim velo2 As Point
                                                velo.X = CInt(linep1x + area.Left)
                                                velo.Y = CInt(linep1y + area.Top)
                                                velo = PointToScreen(velo)
                                                velo2.X = e.X + area.Left
                                                velo2.Y = e.Y + area.Top
                                                velo2 = PointToScreen(velo2)
                                                System.Windows.Forms.ControlPaint.DrawReversibleLine(velo, velo2, Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
                                                If xprec <> -1 Then
                                                    velo.X = CInt(linep1x + area.Left)
                                                    velo.Y = CInt(linep1y + area.Top)
                                                    velo = PointToScreen(velo)
                                                    velo2.X = xprec + area.Left
                                                    velo2.Y = yprec + area.Top
                                                    velo2 = PointToScreen(velo2)
                                                    System.Windows.Forms.ControlPaint.DrawReversibleLine(velo, velo2, Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
                                                End If
                                                xprec = e.X
                                                yprec = e.Y
                                            Else
                                                xprec = e.X
                                                yprec = e.Y
                                            End If
                                        Else
                                            ' Tool 14 draws the same preview as tools 7 and 12,
                                            ' under the same anchor conditions.
                                            If dragtip = 14 Then
                                                If linep1x <> 0 And linep1y <> 0 And linep2x = 0 And linep2y = 0 Then
                                                    Dim velo As Point
                                                    Dim velo2 As Point
                                                    velo.X = CInt(linep1x + area.Left)
                                                    velo.Y = CInt(linep1y + area.Top)
                                                    velo = PointToScreen(velo)
                                                    velo2.X = e.X + area.Left
                                                    velo2.Y = e.Y + area.Top
                                                    velo2 = PointToScreen(velo2)
                                                    System.Windows.Forms.ControlPaint.DrawReversibleLine(velo, velo2, Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
                                                    If xprec <> -1 Then
                                                        velo.X = CInt(linep1x + area.Left)
                                                        velo.Y = CInt(linep1y + area.Top)
                                                        velo = PointToScreen(velo)
                                                        velo2.X = xprec + area.Left
                                                        velo2.Y = yprec + area.Top
                                                        velo2 = PointToScreen(velo2)
                                                        System.Windows.Forms.ControlPaint.DrawReversibleLine(velo, velo2, Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
                                                    End If
                                                    xprec = e.X
                                                    yprec = e.Y
                                                Else
                                                    xprec = e.X
                                                    yprec = e.Y
                                                End If
                                            Else
                                                ' Tool 16 draws the same preview as tools 7, 12 and
                                                ' 14, again only until the second anchor is set.
                                                If dragtip = 16 Then
                                                    If linep1x <> 0 And linep1y <> 0 And linep2x = 0 And linep2y = 0 Then
                                                        Dim velo As Point
                                                        Dim velo2 As Point
                                                        velo.X = CInt(linep1x + area.Left)
                                                        velo.Y = CInt(linep1y + area.Top)
                                                        velo = PointToScreen(velo)
                                                        velo2.X = e.X + area.Left
                                                        velo2.Y = e.Y + area.Top
                                                        velo2 = PointToScreen(velo2)
                                                        System.Windows.Forms.ControlPaint.DrawReversibleLine(velo, velo2, Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
                                                        If xprec <> -1 Then
                                                            velo.X = CInt(linep1x + area.Left)
                                                            velo.Y = CInt(linep1y + area.Top)
                                                            velo = PointToScreen(velo)
                                                            velo2.X = xprec + area.Left
                                                            velo2.Y = yprec + area.Top
                                                            velo2 = PointToScreen(velo2)
                                                            System.Windows.Forms.ControlPaint.DrawReversibleLine(velo, velo2, Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
                                                        End If
                                                        xprec = e.X
                                                        yprec = e.Y
                                                    Else
                                                        xprec = e.X
                                                        yprec = e.Y
                                                    End If
                                                Else
                                                    ' Tool 24 shows only the vertical crosshair line,
                                                    ' from the volume base to the top of the indicator
                                                    ' band, in the axis color.
                                                    If dragtip = 24 Then
                                                        Dim velo As Point
                                                        Dim velo2 As Point
                                                        ' Unlike the other tools, tool 24 has no anchor
                                                        ' test, and here the old line is erased before the
                                                        ' new one is drawn.
                                                        If xprec <> -1 Then
                                                            velo.X = xprec + area.Left
                                                            velo.Y = CInt(yarea - ovy) + area.Top
                                                            velo = PointToScreen(velo)
                                                            velo2.X = xprec + area.Left
                                                            velo2.Y = CInt(yarea - (oiy + hind / 2)) + area.Top
                                                            velo2 = PointToScreen(velo2)
                                                            System.Windows.Forms.ControlPaint.DrawReversibleLine(velo, velo2, Color.FromArgb(GraficoAvanzato.AssiColore))
                                                        End If
                                                        velo.X = CInt(e.X) + area.Left
                                                        velo.Y = CInt(yarea - ovy) + area.Top
                                                        velo = PointToScreen(velo)
                                                        velo2.X = e.X + area.Left
                                                        velo2.Y = CInt(yarea - (oiy + hind / 2)) + area.Top
                                                        velo2 = PointToScreen(velo2)
                                                        System.Windows.Forms.ControlPaint.DrawReversibleLine(velo, velo2, Color.FromArgb(GraficoAvanzato.AssiColore))
                                                        xprec = e.X
                                                        yprec = e.Y
                                                    Else
                                                        ' Tool 25 works with horizontal lines across the
                                                        ' full plot width.
                                                        If dragtip = 25 Then
                                                            ' With an anchor set, full-width lines are drawn at
                                                            ' the anchor height and at the pointer height, and
                                                            ' the pointer line from the previous move, at yprec,
                                                            ' is drawn again to erase it.
                                                            If linep1x <> 0 And linep1y <> 0 Then
                                                                Dim velo As Point
                                                                Dim velo2 As Point
                                                                velo.X = ogx + area.Left
                                                                velo.Y = CInt(linep1y + area.Top)
                                                                velo = PointToScreen(velo)
                                                                velo2.X = ogx + lgra + area.Left
                                                                velo2.Y = CInt(linep1y + area.Top)
                                                                velo2 = PointToScreen(velo2)
                                                                System.Windows.Forms.ControlPaint.DrawReversibleLine(velo, velo2, Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
                                                                velo.X = ogx + area.Left
                                                                velo.Y = e.Y + area.Top
                                                                velo = PointToScreen(velo)
                                                                velo2.X = ogx + lgra + area.Left
                                                                velo2.Y = e.Y + area.Top
                                                                velo2 = PointToScreen(velo2)
                                                                System.Windows.Forms.ControlPaint.DrawReversibleLine(velo, velo2, Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
                                                                If xprec <> -1 Then
                                                                    velo.X = ogx + area.Left
                                                                    velo.Y = yprec + area.Top
                                                                    velo = PointToScreen(velo)
                                                                    velo2.X = ogx + lgra + area.Left
                                                                    velo2.Y = yprec + area.Top
                                                                    velo2 = PointToScreen(velo2)
                                                                    System.Windows.Forms.ControlPaint.DrawReversibleLine(velo, velo2, Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
                                                                End If
                                                                xprec = e.X
                                                                yprec = e.Y
                                                            Else
                                                                xprec = e.X
                                                                yprec = e.Y
                                                            End If
                                                        Else
                                                            ' Tool 26 draws the anchor-to-pointer line exactly
                                                            ' like tools 1 and 11, with no second-anchor test.
                                                            If dragtip = 26 Then
                                                                If linep1x <> 0 And linep1y <> 0 Then
                                                                    Dim velo As Point
                                                                    Dim velo2 As Point
                                                                    velo.X = CInt(linep1x + area.Left)
                                                                    velo.Y = CInt(linep1y + area.Top)
                                                                    velo = PointToScreen(velo)
                                                                    velo2.X = e.X + area.Left
                                                                    velo2.Y = e.Y + area.Top
                                                                    velo2 = PointToScreen(velo2)
                                                                    System.Windows.Forms.ControlPaint.DrawReversibleLine(velo, velo2, Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
                                                                    If xprec <> -1 Then
                                                                        velo.X = CInt(linep1x + area.Left)
                                                                        velo.Y = CInt(linep1y + area.Top)
                                                                        velo = PointToScreen(velo)
                                                                        velo2.X = xprec + area.Left
                                                                        velo2.Y = yprec + area.Top
                                                                        velo2 = PointToScreen(velo2)
                                                                        System.Windows.Forms.ControlPaint.DrawReversibleLine(velo, velo2, Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
                                                                    End If
                                                                    xprec = e.X
                                                                    yprec = e.Y
                                                                Else
                                                                    xprec = e.X
                                                                    yprec = e.Y
                                                                End If
                                                            Else
                                                                If dragtip = 28 Then

                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' From here on, the title is rebuilt on every move that passed the early exit, whatever
        ' the button state. cprec is recomputed for the pointer x with the same mapping used in
        ' the pan code.
        cprec = CInt(CSng((e.X - ogx) * scalax)) + (numval - numval2 - stepdt)
        Dim datacur As Object
        ' A date is shown only for indexes after the base and up to numval - stepdt. With numval
        ' 300, numval2 100 and stepdt 0 that is 201 to 300, so the base bar itself and any x
        ' beyond the last bar give the label with no date.
        If cprec > numval - numval2 - stepdt And cprec <= numval - stepdt Then
            datacur = VettDatiGiorno(cprec).Data
            ' The date comes from VettDatiGiorno at the pointer index and is formatted as
            ' day/month/two-digit year; the trailing spaces separate it from the pane text
            ' appended next.
            Text = ParametriATT.Nome + "  [" + ParametriATT.Paniere + "]     Data:  " + Format(datacur, "dd/MM/yy") + "   "
        Else
            Text = ParametriATT.Nome + "  [" + ParametriATT.Paniere + "]     Data:  "
        End If
        ' The volume band, heights from ovy to ovy + hvol, is tested first, so it wins wherever it
        ' overlaps the other panes.
        If yarea - e.Y >= ovy And yarea - e.Y <= ovy + hvol Then
            ' Volume grows linearly from the band base: yarea 500, pointer y 450, ovy 10 and
            ' scalayv 1000 give (50 - 10) * 1000, shown as 40,000.
            Text = Text + "Volume:  " + Format((yarea - e.Y - ovy) * scalayv, "#,###")
        Else
            ' In the price pane the value is (height - ogy) * scalayg + minass, so the pane base
            ' reads minass. With ogy 100, scalayg 0.5, minass 20 and height 160 the value is
            ' 50.0000.
            If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra Then
                ' With a first anchor set, the text also measures the move from the anchor: a
                ' percent change and, outside the curcro case below, the angle from the anchor to
                ' the pointer.
                If linep1x <> 0 And linep1y <> 0 Then
                    ' Val is pi, computed as 4 * Atan(1), used to turn radians into degrees.
                    Dim Val As Double = 4 * Atan(1)
                    ' The y difference is linep1y - e.Y because screen y grows downward, so moving
                    ' up gives a positive angle. A zero x difference is handled apart to avoid
                    ' dividing by zero and reads as 90 whether the pointer is above or below the
                    ' anchor.
                    If e.X - linep1x <> 0 Then
                        ' Anchor (100, 200) and pointer (150, 150) give Atan(50 / 50) * 180 / pi =
                        ' 45 degrees.
                        altazero = (Atan((linep1y - e.Y) / (e.X - linep1x)) * 180) / Val
                    Else
                        altazero = 90
                    End If
                    ' Atan only covers -90 to 90, so pointers left of the anchor get 180 added:
                    ' pointer (50, 150) gives -45 + 180 = 135 degrees. The final angle thus lies
                    ' between -90 and 270.
                    If e.X < linep1x Then altazero = altazero + 180
                    ' When curcro is -1 and valperdiff holds a height other than the pointer's,
                    ' the percent change is taken against the value at valperdiff and no angle is
                    ' shown. At the same height, or with any other curcro, the value at the anchor
                    ' height is the base and the angle is added.
                    If curcro = -1 And valperdiff <> yarea - e.Y Then
                        ' Diff is (current / reference - 1) * 100, where valperdiff is converted
                        ' with the same height-to-value formula as the pointer. A reference of 50
                        ' and a current value of 55 give 10.00 %.
                        Text = Text + "Valore:  " + Format((yarea - e.Y - ogy) * scalayg + minass, "0.0000") + "   Diff.:  " + Format(((((yarea - e.Y - ogy) * scalayg + minass) / ((valperdiff - ogy) * scalayg + minass)) - 1) * 100, "0.00") + " %"
                    Else
                        ' Here the reference is the value at the anchor height, yarea - linep1y,
                        ' converted with the same scale and offset as the pointer value.
                        Text = Text + "Valore:  " + Format((yarea - e.Y - ogy) * scalayg + minass, "0.0000") + "   Diff.:  " + Format(((((yarea - e.Y - ogy) * scalayg + minass) / ((yarea - linep1y - ogy) * scalayg + minass)) - 1) * 100, "0.00") + " %" + "   Ang.:  " + Format(altazero, "0.00") + "°"
                    End If
                Else
                    ' Without an anchor, only the valperdiff comparison can add a percent change;
                    ' otherwise the value is shown alone.
                    If curcro = -1 And valperdiff <> yarea - e.Y Then
                        Text = Text + "Valore:  " + Format((yarea - e.Y - ogy) * scalayg + minass, "0.0000") + "   Diff.:  " + Format(((((yarea - e.Y - ogy) * scalayg + minass) / ((valperdiff - ogy) * scalayg + minass)) - 1) * 100, "0.00") + " %"
                    Else
                        Text = Text + "Valore:  " + Format((yarea - e.Y - ogy) * scalayg + minass, "0.0000")
                    End If
                End If
            Else
                ' The indicator band is centred on height oiy and is hind tall, so heights from
                ' oiy - hind / 2 to oiy + hind / 2 qualify.
                If yarea - e.Y >= oiy - hind / 2 And yarea - e.Y <= oiy + hind / 2 Then
                    ' Adding hind / 2 makes the band bottom read minind. With oiy 100, hind 40 and
                    ' height 90 the value is (90 - 100 + 20) * scalayi + minind, that is 10 *
                    ' scalayi + minind.
                    Text = Text + "Indicatore:  " + Format(((yarea - e.Y - oiy) + hind / 2) * scalayi + minind, "0.000")
                Else
                    ' Outside every pane, the title is reset to ParametriATT.Nome and
                    ' ParametriATT.Paniere only, dropping the date text added above.
                    Text = ParametriATT.Nome + "  [" + ParametriATT.Paniere + "]"
                End If
            End If

        End If
    End Sub

End Class
