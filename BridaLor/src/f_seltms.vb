''' <summary>
''' Shows the titles in MSMaster2 (entries 1 to numtitMS) as name plus ticker and returns the user's
''' choice through shared variables. On OK or double-click, numtitMS is overwritten with the number
''' of selected rows, and the first 16 characters of each selected row are stored in v_seltit from
''' index 0. Cancel sets numtitMS to 0. When fgettickdir is set, only one row can be picked and the
''' select-all and select-none controls are disabled. numtitMS must hold the title count before Load
''' runs.
''' </summary>
Public Class f_seltms

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim i As Integer
        numtitMS = listtit.SelectedIndices.Count
        For i = 0 To listtit.SelectedIndices.Count - 1
            ' Mid$ is 1-based and clips the row text to characters 1 to 16.
            v_seltit(i) = Mid$(listtit.Items(listtit.SelectedIndices(i)).ToString, 1, 16)
        Next
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' A count of zero tells the caller nothing was chosen.
        numtitMS = 0
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub f_seltms_Load(sender As Object, e As EventArgs) Handles Me.Load
        If fgettickdir Then
            Me.Text = "Selezione Titolo per l'assegnazione del Ticker ..."
            Me.OK_Button.Text = "Seleziona"
            l_text.Enabled = False
            tutto.Enabled = False
            niente.Enabled = False
            Picture1.Enabled = False
            Me.listtit.SelectionMode = SelectionMode.One
        Else
            Me.listtit.SelectionMode = SelectionMode.MultiExtended
        End If
        Dim index As Integer
        ' MSMaster2 is read from index 1, so list row r shows entry r+1.
        For index = 1 To numtitMS
            Me.listtit.Items.Add(ClearNPC(MSMaster2(index).NomeTitolo) + "    " + ClearNPC(MSMaster2(index).Ticker))  'lista nome e ticker dei titoli nella cartella selezionata
        Next index
    End Sub

    Private Sub tutto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tutto.Click
        Dim d As Integer
        For d = 0 To listtit.Items.Count - 1
            listtit.SelectedIndices.Add(d)
        Next
    End Sub

    Private Sub niente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles niente.Click
        listtit.SelectedIndices.Clear()
    End Sub

    Private Sub listtit_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles listtit.DoubleClick
        Dim i As Integer
        ' Double-clicking confirms exactly as OK_Button does.
        numtitMS = listtit.SelectedIndices.Count
        For i = 0 To listtit.SelectedIndices.Count - 1
            v_seltit(i) = Mid$(listtit.Items(listtit.SelectedIndices(i)).ToString, 1, 16)
        Next
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
