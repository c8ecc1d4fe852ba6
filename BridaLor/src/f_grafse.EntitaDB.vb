' Maps a mouse position on the chart to a stored graphic element and either changes its colour and
' thickness or deletes it. Both methods turn the x pixel into an index into VettDatiGiorno to get
' a date and turn the y pixel into a value on the vertical axis. They then read the current
' title's elements of the current view type from ElementiGrafici and take the RN of the first row
' whose DataP1 equals that date and whose ValoreP1 is close enough to that value. They share the
' form's scale fields (ogx, ogy, scalax, scalayg, minass, maxass, numval, numval2, stepdt,
' myrntitolo, tipovisg) and DBConnessione2, which must be assigned before either is called.
Imports System.Data.OleDb
Imports MSDATASRC

Partial Public Class f_grafse
    Inherits System.Windows.Forms.Form

    Private Sub ModifyAttrEntity(ByVal p1x As Single, ByVal p1y As Single, ByVal lngcol As Long, ByVal lngwid As Long)
        ' With Resume Next, a failing step is skipped and the following statements still run.
        On Error Resume Next

        Dim dadata As Object
        Dim iTotali As Integer, adoregistro As OleDbDataAdapter, oleCmd As OleDbCommand, adotabella As DataSet, riga As Integer
        Dim rntab2 As Long
        Dim i As Integer

        dadata = 0
        ' The visible window covers indexes above numval-numval2-stepdt. For example, with
        ' numval=300, numval2=100, stepdt=0 and (p1x-ogx)*scalax=10, i=210, which falls in the
        ' accepted range 201..300.
        i = CInt((p1x - ogx) * scalax) + (numval - numval2 - stepdt)
        If i > (numval - numval2 - stepdt) And i <= numval - stepdt Then
            dadata = VettDatiGiorno(i).Data
        Else
            ' A click right of the last plotted day is clamped to the last day, so an element
            ' drawn there can still be picked.
            If i > (numval - stepdt) Then
                dadata = VettDatiGiorno(numval - stepdt).Data
            End If
        End If
        ' Converts the pixel to an axis value. For example, with ogy=40, p1y=60, scalayg=0.5 and
        ' minass=50, the value is 20*0.5+50=60. Outside the plot area it becomes 0.
        If p1y >= ogy And p1y <= ogy + hgra Then
            p1y = ((p1y - ogy) * scalayg) + minass
        Else
            p1y = 0
        End If


        oleCmd = New OleDbCommand
        With oleCmd
            .Connection = DBConnessione2
            .CommandType = CommandType.Text

            cmdsql = "SELECT ElementiGrafici.RNTitolo, ElementiGrafici.Tipo, ElementiGrafici.DataP1, ElementiGrafici.ValoreP1, ElementiGrafici.DataP2, ElementiGrafici.ValoreP2, ElementiGrafici.DataP3, ElementiGrafici.ValoreP3, ElementiGrafici.Testo, ElementiGrafici.Colore, ElementiGrafici.Spessore, ElementiGrafici.TipoVisualizzazione, ElementiGrafici.RN FROM ElementiGrafici "
            ' Rows are sorted by date, then by RN descending, so among elements on the same day
            ' the one with the highest RN is tested first and wins.
            cmdsql = cmdsql & "WHERE ElementiGrafici.RNTitolo=" + Trim(Str(myrntitolo)) + " AND ElementiGrafici.TipoVisualizzazione=" + Trim(Str(tipovisg)) + " ORDER BY ElementiGrafici.DataP1, ElementiGrafici.RN DESC "
            .CommandText = cmdsql

            adoregistro = New OleDbDataAdapter
            adoregistro.SelectCommand = oleCmd
            adotabella = New DataSet

            adoregistro.Fill(adotabella)
            If adotabella.Tables(0).Rows.Count > 0 Then
                For riga = 0 To adotabella.Tables(0).Rows.Count - 1
                    ' dadata stays the Integer 0 when no day was found, so the TypeOf test rejects
                    ' every row and nothing is picked.
                    If TypeOf dadata Is Date AndAlso TypeOf adotabella.Tables(0).Rows(riga).Item(2) Is Date AndAlso dadata = adotabella.Tables(0).Rows(riga).Item(2) Then
                        ' The tolerance is one hundredth of the axis span. For example, an axis
                        ' from 50 to 150 accepts points within 1.0 of ValoreP1.
                        If Math.Abs(p1y - adotabella.Tables(0).Rows(riga).Item(3)) < ((maxass - minass) / 100) Then
                            rntab2 = adotabella.Tables(0).Rows(riga).Item(12)
                            Exit For
                        End If
                    End If
                Next

            End If

            adotabella = Nothing
            adoregistro = Nothing
            oleCmd = Nothing

            cmdsql = "UPDATE ElementiGrafici SET Colore=%n, Spessore=%n WHERE RN=%n "
            ' SetParSQL receives the template and the colour, width and RN for the three %n slots
            ' before the text is run.
            SetParSQL(cmdsql, lngcol, lngwid, rntab2)
            oleCmd = New OleDbCommand
            With oleCmd
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            oleCmd = Nothing

        End With

    End Sub

    ''' <summary>
    ''' Unlike ModifyAttrEntity, a click beyond the last plotted day is not clamped, so only dates
    ''' inside the window can match.
    ''' </summary>
    Private Sub EraseEntityDB(ByVal p1x As Single, ByVal p1y As Single)
        On Error Resume Next
        Dim dadata As Object
        Dim iTotali As Integer, adoregistro As OleDbDataAdapter, oleCmd As OleDbCommand, adotabella As DataSet, riga As Integer
        Dim rntab2 As Long
        rntab2 = 0
        Dim i As Integer


        dadata = 0
        i = CInt((p1x - ogx) * scalax) + (numval - numval2 - stepdt)
        If i > (numval - numval2 - stepdt) And i <= numval - stepdt Then
            dadata = VettDatiGiorno(i).Data
        End If
        If p1y >= ogy And p1y <= ogy + hgra Then
            p1y = ((p1y - ogy) * scalayg) + minass
        Else
            p1y = 0
        End If


        oleCmd = New OleDbCommand
        With oleCmd
            .Connection = DBConnessione2
            .CommandType = CommandType.Text

            cmdsql = "SELECT ElementiGrafici.RNTitolo, ElementiGrafici.Tipo, ElementiGrafici.DataP1, ElementiGrafici.ValoreP1, ElementiGrafici.DataP2, ElementiGrafici.ValoreP2, ElementiGrafici.DataP3, ElementiGrafici.ValoreP3, ElementiGrafici.Testo, ElementiGrafici.Colore, ElementiGrafici.Spessore, ElementiGrafici.TipoVisualizzazione, ElementiGrafici.RN FROM ElementiGrafici "
            cmdsql = cmdsql & "WHERE ElementiGrafici.RNTitolo=" + Trim(Str(myrntitolo)) + " AND ElementiGrafici.TipoVisualizzazione=" + Trim(Str(tipovisg)) + " ORDER BY ElementiGrafici.DataP1, ElementiGrafici.RN DESC "
            .CommandText = cmdsql

            adoregistro = New OleDbDataAdapter
            adoregistro.SelectCommand = oleCmd
            adotabella = New DataSet

            adoregistro.Fill(adotabella)
            If adotabella.Tables(0).Rows.Count > 0 Then
                For riga = 0 To adotabella.Tables(0).Rows.Count - 1
                    If TypeOf dadata Is Date AndAlso TypeOf adotabella.Tables(0).Rows(riga).Item(2) Is Date AndAlso dadata = adotabella.Tables(0).Rows(riga).Item(2) Then
                        If Math.Abs(p1y - adotabella.Tables(0).Rows(riga).Item(3)) < ((maxass - minass) / 100) Then
                            rntab2 = adotabella.Tables(0).Rows(riga).Item(12)
                            Exit For
                        End If
                    End If
                Next

            End If

            adotabella = Nothing
            adoregistro = Nothing
            oleCmd = Nothing

            oleCmd = New OleDbCommand
            With oleCmd
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                ' The row is removed by its RN found in the loop above.
                .CommandText = "DELETE FROM ElementiGrafici WHERE RN=" + Trim(Str(rntab2))
                .ExecuteNonQuery()
            End With
            oleCmd = Nothing

        End With

    End Sub

End Class
