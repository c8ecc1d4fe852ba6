' Applies the selected changes to Titoli records once the user confirms, under a wait cursor with
' a progress bar. Each checked scope option runs its own block in order: type and basket read
' matching RN keys through DBConnessione2 and call SQLUpdateTitoli once per row, while the
' all-records option makes a single SQLUpdateTitoli(0) call.
Partial Public Class f_proptitoli
    Inherits System.Windows.Forms.Form

#Region "Events"

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click

        Dim DAdb       As OleDb.OleDbDataAdapter
        Dim CMDdb      As OleDb.OleDbCommand
        Dim DSdb       As DataSet
        Dim DRdb       As DataRow
        Dim parSQL(0)  As String

        ' Chiedo conferma
        Dim rispo As Short
        rispo = SeiSicuroNo("Vuoi veramente applicare le modifiche selezionate ai Titoli ?")
        ' A zero reply leaves before any cursor change or database access, so fscegli also stays
        ' unchanged.
        If rispo = 0 Then
            Exit Sub
        End If

        CursorOff("Aggiornamento dei Titoli in corso ...")
        Cursor.Current = Cursors.WaitCursor

        If r_tipo.Checked Then

            ' Leggo i Titoli che appartengono al Tipo
            cmdSQL = "SELECT Tipo, RN FROM Titoli WHERE Tipo=%s "
            ' The combo text goes through ClearPercent before SetParSQL puts it into the %s slot
            ' of the shared cmdSQL.
            parSQL(0) = ClearPercent(c_tipo.Text)
            SetParSQL(cmdSQL, parSQL)
            CMDdb = New OleDb.OleDbCommand
            With CMDdb
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdSQL
            End With
            DAdb = New OleDb.OleDbDataAdapter
            DAdb.SelectCommand = CMDdb
            DSdb = New DataSet
            DAdb.Fill(DSdb)
            ' An empty result skips both the updates and the progress steps, so the division below
            ' never sees a zero count.
            If DSdb.Tables(0).Rows.Count > 0 Then
                For Each DRdb In DSdb.Tables(0).Rows
                    SQLUpdateTitoli(DRdb.Item("RN"))
                    ' Each row adds an equal share of 99, so with 4 rows every step adds 24.75 and
                    ' the bar ends at 99.
                    ValBarraAvanzamento(99 / DSdb.Tables(0).Rows.Count)
                Next
            End If
            ' Mi alleggerisco dalle variabili
            DSdb = Nothing
            DAdb = Nothing
            CMDdb = Nothing

        End If

        If r_paniere.Checked Then

            ' Leggo i Titoli che appartengono al Paniere
            cmdSQL = "SELECT Paniere, RN FROM Titoli WHERE Paniere=%s "
            parSQL(0) = ClearPercent(c_paniere.Text)
            SetParSQL(cmdSQL, parSQL)
            CMDdb = New OleDb.OleDbCommand
            With CMDdb
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdSQL
            End With
            DAdb = New OleDb.OleDbDataAdapter
            DAdb.SelectCommand = CMDdb
            DSdb = New DataSet
            DAdb.Fill(DSdb)
            If DSdb.Tables(0).Rows.Count > 0 Then
                For Each DRdb In DSdb.Tables(0).Rows
                    SQLUpdateTitoli(DRdb.Item("RN"))
                    ValBarraAvanzamento(99 / DSdb.Tables(0).Rows.Count)
                Next
            End If
            ' Mi alleggerisco dalle variabili
            DSdb = Nothing
            DAdb = Nothing
            CMDdb = Nothing

        End If

        If r_alltitoli.Checked Then

            ' Tutti i Titoli
            ValBarraAvanzamento(50)
            SQLUpdateTitoli(0)
            ValBarraAvanzamento(50)

        End If

        Cursor.Current = Cursors.Default
        CursorOn()
        ' Reset only on this completed path, after the cursor is restored.
        fscegli = 0

    End Sub

#End Region

End Class
