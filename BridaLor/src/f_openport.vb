' Lets the user pick the active portfolio from the Portafogli table. Load first clears the active
' portfolio in the preferences, the global rnportafoglio and the main window's status bar. It then
' fills the list box with names and a parallel array with their RN values. Choosing an item by OK,
' single click or double click writes the chosen name and RN back to those same places and closes
' with OK. Cancel closes without choosing, so no portfolio stays active.
Imports System.Data.OleDb
Public Class f_openport
  ''' <summary>
  ''' RN of each portfolio, at the same index as its name in listaport; it stays Nothing when the
  ''' table has no rows.
  ''' </summary>
  Dim vlistaport() As Long

  Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
    ' An empty list or no selection leaves the dialog open, which also keeps an unallocated
    ' vlistaport from being indexed.
    If listaport.Items.Count = 0 Then Exit Sub
    If listaport.SelectedItems.Count = 0 Then Exit Sub

    PreferenzeGenerali.GeneraleNomeUltimoPortafoglio = listaport.SelectedItem.ToString
    ' The list index maps straight into the array; for example, with names Alfa and Beta holding
    ' RN 7 and 3, picking Beta gives index 1 and RN 3.
    rnportafoglio = vlistaport(listaport.SelectedIndex)
    PreferenzeGenerali.GeneraleRNUltimoPortafoglio = rnportafoglio
    frmMain.ToolStripStatusLabel.Text = "Portafoglio Attivo:   " & PreferenzeGenerali.GeneraleNomeUltimoPortafoglio
    fscegli = 0
    Me.DialogResult = System.Windows.Forms.DialogResult.OK
    Me.Close()
  End Sub

  Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.Close()
  End Sub

  Private Sub f_openport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    rnportafoglio = 0
    PreferenzeGenerali.GeneraleNomeUltimoPortafoglio = ""
    PreferenzeGenerali.GeneraleRNUltimoPortafoglio = 0
    frmMain.ToolStripStatusLabel.Text = "Nessun Portafoglio Attivo."

    LoadLPortafogli()
  End Sub

  Private Sub LoadLPortafogli()
    listaport.Items.Clear()
    Dim cmd As OleDbCommand
    cmd = New OleDbCommand()
    cmd.Connection = DBConnessione2
    cmd.CommandType = CommandType.Text
    cmd.CommandText = "SELECT Nome, RN FROM Portafogli ORDER BY Nome "


    Dim dtAdapter As New OleDbDataAdapter()
    dtAdapter.SelectCommand = cmd
    Dim dtSet As New DataSet()
    dtAdapter.Fill(dtSet)
    Dim rr As DataRow
    Dim numport As Integer

    If dtSet.Tables(0).Rows.Count > 0 Then
      ReDim vlistaport(dtSet.Tables(0).Rows.Count + 1)
      listaport.BeginUpdate()
      numport = 0
      For Each rr In dtSet.Tables(0).Rows
        listaport.Items.Add(Trim(MMain.ChkDBNull(rr("Nome"))))
        ' SelectedIndex looks up this array, so the list box is not sorted and keeps the order of
        ' ORDER BY Nome.
        vlistaport(numport) = rr("RN")
        numport = numport + 1
      Next
      listaport.EndUpdate()
    End If
    dtSet = Nothing
    dtAdapter = Nothing
    cmd = Nothing
  End Sub

  Private Sub listaport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles listaport.Click
    ' Same steps as OK_Button_Click, so a single click already chooses the portfolio and closes
    ' the dialog.
    If listaport.Items.Count = 0 Then Exit Sub
    If listaport.SelectedItems.Count = 0 Then Exit Sub

    PreferenzeGenerali.GeneraleNomeUltimoPortafoglio = listaport.SelectedItem.ToString
    rnportafoglio = vlistaport(listaport.SelectedIndex)
    PreferenzeGenerali.GeneraleRNUltimoPortafoglio = rnportafoglio
    frmMain.ToolStripStatusLabel.Text = "Portafoglio Attivo:   " & PreferenzeGenerali.GeneraleNomeUltimoPortafoglio
    fscegli = 0
    Me.DialogResult = System.Windows.Forms.DialogResult.OK
    Me.Close()
  End Sub

  Private Sub listaport_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles listaport.DoubleClick
    If listaport.Items.Count = 0 Then Exit Sub
    If listaport.SelectedItems.Count = 0 Then Exit Sub

    PreferenzeGenerali.GeneraleNomeUltimoPortafoglio = listaport.SelectedItem.ToString
    rnportafoglio = vlistaport(listaport.SelectedIndex)
    PreferenzeGenerali.GeneraleRNUltimoPortafoglio = rnportafoglio
    frmMain.ToolStripStatusLabel.Text = "Portafoglio Attivo:   " & PreferenzeGenerali.GeneraleNomeUltimoPortafoglio
    fscegli = 0
    Me.DialogResult = System.Windows.Forms.DialogResult.OK
    Me.Close()
  End Sub

End Class
