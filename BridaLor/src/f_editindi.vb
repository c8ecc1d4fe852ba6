' Edits the technical indicator settings stored in the Titoli row whose RN equals rntitolo. These
' settings are moving-average periods and their on/off flags, base and averaging periods for each
' indicator, Bollinger settings and a preferred indicator name. On load the preference list is
' filled and the row is read into the controls. OK writes every control back with one UPDATE
' through the shared cmdsql and SetParSQL and then closes; Cancel closes without writing. Two
' other buttons copy the same values, except the three activation checkboxes, to and from a .mpi
' model file, one value per line; the read order and the write order must stay identical.
Option Explicit On 

Public Class f_editindi

    Private Sub f_editindi_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The list is filled before LoadParTecnici runs, because that method then sets combo3.text
        ' from the stored PreferenzaTS.
        combo3.Items.Add("RSI")
        combo3.Items.Add("ROC")
        combo3.Items.Add("MACD")
        combo3.Items.Add("Pista Ciclica")
        combo3.Items.Add("Stocastico")
        combo3.Items.Add("OBV")
        combo3.Items.Add("Volatilità Storica")
        combo3.Items.Add("ADX")
        combo3.Items.Add("CMO")
        LoadParTecnici()
    End Sub

    Private Sub LoadParTecnici()
        Dim atitol As New OleDb.OleDbDataAdapter
        Dim cmd As New OleDb.OleDbCommand
        Dim ds As DataSet
        Dim dr As DataRow

        cmd.Connection = DBConnessione2
        cmd.CommandType = CommandType.Text

        'Leggo il titolo corrente
        cmdsql = "SELECT * FROM Titoli WHERE RN=%n "
        SetParSQL(cmdsql, rntitolo)
        cmd.CommandText = cmdsql

        atitol.SelectCommand = cmd
        ds = New DataSet
        atitol.Fill(ds)

        ' With no matching row the controls keep their designer values. If several rows matched,
        ' the last one read would win.
        If ds.Tables(0).Rows.Count > 0 Then
            For Each dr In ds.Tables(0).Rows
                ' Str puts a leading space before non-negative numbers and Trim removes it:
                ' Str(14) gives " 14", which becomes "14".
                t_ggmm1.Text = Trim(Str(dr.Item("GGMediaM1")))
                ' Abs turns a stored flag of -1 into 1, which is CheckState.Checked, and 0 stays
                ' Unchecked. SaveParTecnici negates the state again, so a checked box goes back to
                ' -1.
                ck_mm1.CheckState = Math.Abs(Val(dr.Item("AttivazioneMM1")))
                t_ggmm2.Text = Trim(Str(dr.Item("GGMediaM2")))
                ck_mm2.CheckState = Math.Abs(Val(dr.Item("AttivazioneMM2")))
                t_ggmm3.Text = Trim(Str(dr.Item("GGMediaM3")))
                ck_mm3.CheckState = Math.Abs(Val(dr.Item("AttivazioneMM3")))
                t_ggvol.Text = Trim(Str(dr.Item("GGMediaVolume")))
                combo3.text = Trim(ChkDBNull(dr.Item("PreferenzaTS")))
                t_ggbb.Text = Trim(Str(dr.Item("GGBaseBollinger")))
                t_ndevstd.Text = Trim(Str(dr.Item("NSTDDEVBollinger")))
                t_ggrsi.Text = Trim(Str(dr.Item("GGBaseRSI")))
                t_ggmmrsi.Text = Trim(Str(dr.Item("GGMediaMRSI")))
                t_ggroc.Text = Trim(Str(dr.Item("GGBaseROC")))
                t_ggmmroc.Text = Trim(Str(dr.Item("GGMediaMROC")))
                t_ggmmmacd.Text = Trim(Str(dr.Item("GGMediaMMACD")))
                t_ggpc.Text = Trim(Str(dr.Item("GGPistaC")))
                t_ggmmpc.Text = Trim(Str(dr.Item("GGMediaPistaC")))
                t_ggsto.Text = Trim(Str(dr.Item("GGBaseStocastico")))
                t_ggmmsto.Text = Trim(Str(dr.Item("GGMediaStocastico")))
                t_ggmmobv.Text = Trim(Str(dr.Item("GGMediaOBV")))
                t_ggvs.Text = Trim(Str(dr.Item("GGBaseVolatilita")))
                t_ggmmvs.Text = Trim(Str(dr.Item("GGMediaVolatilita")))
                t_ggadx.Text = Trim(Str(dr.Item("GGBaseADX")))
                t_ggmmadx.Text = Trim(Str(dr.Item("GGMediaADX")))

                ' Unlike the other columns, the two CMO periods get defaults of 4 and 3 when the
                ' column is null. Format "0" writes the value as a whole number.
                If IsDBNull(dr.Item("GGBaseCMO")) Then
                    t_ggcmo.Text = "4"
                Else
                    t_ggcmo.Text = Trim(Format(dr.Item("GGBaseCMO"), "0"))
                End If

                If IsDBNull(dr.Item("GGMediaCMO")) Then
                    t_ggmmcmo.Text = "3"
                Else
                    t_ggmmcmo.Text = Trim(Format(dr.Item("GGMediaCMO"), "0"))
                End If

            Next dr
        End If

        ds = Nothing
        atitol = Nothing
        cmd = Nothing
    End Sub

    Private Sub annulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles annulla.Click
        Close()
    End Sub

    Private Sub ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok.Click
        ' Nothing is validated before saving: SaveParTecnici passes each text through Val, so
        ' "abc" is stored as 0 and "14gg" as 14.
        SaveParTecnici()
        Close()
    End Sub

    Private Sub SaveParTecnici()
        ' SetParSQL fills the placeholders by position, so any column added or moved here needs
        ' its argument in the same place in the call below; the final %n is the RN key.
        cmdsql = "UPDATE Titoli SET GGMediaM1=%n, AttivazioneMM1=%b, GGMediaM2=%n, AttivazioneMM2=%b, GGMediaM3=%n, AttivazioneMM3=%b, GGMediaVolume=%n, "
        cmdsql &= "PreferenzaTS=%s, GGBaseBollinger=%n, NSTDDEVBollinger=%n, "
        cmdsql &= "GGBaseRSI=%n, GGMediaMRSI=%n, GGBaseROC=%n, GGMediaMROC=%n, GGMediaMMACD=%n, GGPistaC=%n, GGMediaPistaC=%n, "
        cmdsql &= "GGBaseStocastico=%n, GGMediaStocastico=%n, GGMediaOBV=%n, GGBaseVolatilita=%n, GGMediaVolatilita=%n, GGBaseADX=%n, GGMediaADX=%n, GGBaseCMO=%n, GGMediaCMO=%n WHERE RN=%n "
        ' The number arguments go through Val, and the checkbox states are negated: Checked (1) is
        ' stored as -1, Unchecked as 0 and Indeterminate (2) as -2.
        SetParSQL(cmdsql, Val(t_ggmm1.Text), -Val(ck_mm1.CheckState), Val(t_ggmm2.Text), -Val(ck_mm2.CheckState), Val(t_ggmm3.Text), -Val(ck_mm3.CheckState), Val(t_ggvol.Text), ClearPercent(CheckBlankSQL(Trim(combo3.text))), Val(t_ggbb.Text), _
                  Val(t_ndevstd.Text), Val(t_ggrsi.Text), Val(t_ggmmrsi.Text), Val(t_ggroc.Text), Val(t_ggmmroc.Text), Val(t_ggmmmacd.Text), Val(t_ggpc.Text), Val(t_ggmmpc.Text), Val(t_ggsto.Text), Val(t_ggmmsto.Text), _
                  Val(t_ggmmobv.Text), Val(t_ggvs.Text), Val(t_ggmmvs.Text), Val(t_ggadx.Text), Val(t_ggmmadx.Text), Val(t_ggcmo.Text), Val(t_ggmmcmo.Text), rntitolo)

        Dim cmd As New OleDb.OleDbCommand
        With cmd
            ' The command is not opened or closed here, so DBConnessione2 must already be open, or
            ' ExecuteNonQuery will throw.
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = cmdsql
            .ExecuteNonQuery()
        End With

        cmd = Nothing
    End Sub

    ''' <summary>
    ''' Reads a model file written by salvamod_Click: each line goes into the next control in a
    ''' fixed order. The activation checkboxes are not part of the file.
    ''' </summary>
    Private Sub caricamod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles caricamod.Click
        Dim objReader As System.IO.StreamReader

        Dim fDialog As New OpenFileDialog
        fDialog.Title = "Carica i Parametri degli Indicatori da un Modello ..."
        fDialog.InitialDirectory = path_db & "Modelli"
        fDialog.AddExtension = True
        fDialog.DefaultExt = "mpi"
        fDialog.Multiselect = False
        fDialog.Filter = "File Modello Indicatori (*.mpi)|*.mpi"

        If fDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Dim sel As String
            sel = fDialog.FileName

            objReader = My.Computer.FileSystem.OpenTextFileReader(sel)

            ' Each read is guarded by EndOfStream, so a short file fills only the first controls
            ' and leaves the rest unchanged. Lines are copied as raw text, and nothing is
            ' converted until OK saves them.
            If Not objReader.EndOfStream Then
                Me.t_ggmm1.Text = objReader.ReadLine
            End If
            If Not objReader.EndOfStream Then
                Me.t_ggmm2.Text = objReader.ReadLine
            End If
            If Not objReader.EndOfStream Then
                Me.t_ggmm3.Text = objReader.ReadLine
            End If
            If Not objReader.EndOfStream Then
                Me.t_ggrsi.Text = objReader.ReadLine
            End If
            If Not objReader.EndOfStream Then
                Me.t_ggmmrsi.Text = objReader.ReadLine
            End If
            If Not objReader.EndOfStream Then
                Me.t_ggroc.Text = objReader.ReadLine
            End If
            If Not objReader.EndOfStream Then
                Me.t_ggmmroc.Text = objReader.ReadLine
            End If
            If Not objReader.EndOfStream Then
                Me.t_ggmmmacd.Text = objReader.ReadLine
            End If
            If Not objReader.EndOfStream Then
                Me.t_ggpc.Text = objReader.ReadLine
            End If
            If Not objReader.EndOfStream Then
                Me.t_ggmmpc.Text = objReader.ReadLine
            End If
            If Not objReader.EndOfStream Then
                Me.t_ggsto.Text = objReader.ReadLine
            End If
            If Not objReader.EndOfStream Then
                Me.t_ggmmsto.Text = objReader.ReadLine
            End If
            If Not objReader.EndOfStream Then
                Me.t_ggmmobv.Text = objReader.ReadLine
            End If
            If Not objReader.EndOfStream Then
                Me.t_ggvs.Text = objReader.ReadLine
            End If
            If Not objReader.EndOfStream Then
                Me.t_ggmmvs.Text = objReader.ReadLine
            End If
            If Not objReader.EndOfStream Then
                Me.t_ggbb.Text = objReader.ReadLine
            End If
            If Not objReader.EndOfStream Then
                Me.t_ndevstd.Text = objReader.ReadLine
            End If
            If Not objReader.EndOfStream Then
                Me.t_ggvol.Text = objReader.ReadLine
            End If
            If Not objReader.EndOfStream Then
                Me.t_ggadx.Text = objReader.ReadLine
            End If
            If Not objReader.EndOfStream Then
                Me.t_ggmmadx.Text = objReader.ReadLine
            End If
            If Not objReader.EndOfStream Then
                Me.t_ggcmo.Text = objReader.ReadLine
            End If
            If Not objReader.EndOfStream Then
                Me.t_ggmmcmo.Text = objReader.ReadLine
            End If
            If Not objReader.EndOfStream Then
                ' The preferred indicator name is the last line of the file, matching the last
                ' value written by salvamod_Click.
                Me.combo3.Text = objReader.ReadLine
            End If

            objReader.Close()
        End If
    End Sub

    Private Sub salvamod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvamod.Click
        Dim sTabSep, sPathFileName As String
        Dim sDir As String

        Dim fDialog As New SaveFileDialog
        fDialog.Title = "Salva i Parametri degli Indicatori su di un Modello ..."
        fDialog.InitialDirectory = path_db & "Modelli"
        fDialog.AddExtension = True
        fDialog.DefaultExt = "mpi"
        fDialog.OverwritePrompt = True
        fDialog.Filter = "File Modello Indicatori (*.mpi)|*.mpi"

        If fDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Dim sel As String
            sel = fDialog.FileName

            ' The existing file is deleted first because the WriteAllText call below appends;
            ' without this, saving over an old model would add a second block of values that
            ' caricamod_Click would never read.
            If My.Computer.FileSystem.FileExists(sel) Then
                Kill(sel)
            End If

            ' Every value, the last one included, is followed by CRLF, in exactly the order that
            ' caricamod_Click reads the lines back.
            sTabSep = ""

            sTabSep &= t_ggmm1.Text & vbCrLf
            sTabSep &= t_ggmm2.Text & vbCrLf
            sTabSep &= t_ggmm3.Text & vbCrLf
            sTabSep &= t_ggrsi.Text & vbCrLf
            sTabSep &= t_ggmmrsi.Text & vbCrLf
            sTabSep &= t_ggroc.Text & vbCrLf
            sTabSep &= t_ggmmroc.Text & vbCrLf
            sTabSep &= t_ggmmmacd.Text & vbCrLf
            sTabSep &= t_ggpc.Text & vbCrLf
            sTabSep &= t_ggmmpc.Text & vbCrLf
            sTabSep &= t_ggsto.Text & vbCrLf
            sTabSep &= t_ggmmsto.Text & vbCrLf
            sTabSep &= t_ggmmobv.Text & vbCrLf
            sTabSep &= t_ggvs.Text & vbCrLf
            sTabSep &= t_ggmmvs.Text & vbCrLf
            sTabSep &= t_ggbb.Text & vbCrLf
            sTabSep &= t_ndevstd.Text & vbCrLf
            sTabSep &= t_ggvol.Text & vbCrLf
            sTabSep &= t_ggadx.Text & vbCrLf
            sTabSep &= t_ggmmadx.Text & vbCrLf
            sTabSep &= t_ggcmo.Text & vbCrLf
            sTabSep &= t_ggmmcmo.Text & vbCrLf
            sTabSep &= combo3.Text & vbCrLf

            ' Append is True, but after the Kill above this always writes a fresh file.
            My.Computer.FileSystem.WriteAllText(sel, sTabSep, True)
        End If
    End Sub
End Class
