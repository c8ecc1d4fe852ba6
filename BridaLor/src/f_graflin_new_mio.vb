' Sets up a chart form whose date range and display mode come from toolbar controls, and redraws
' it through DrawGraph whenever they change. Load fills the combos and pickers while flagregen is
' False, so the change events raised during setup only update state; it then sets flagregen True
' and draws once. Picking a period in combo2 only moves the start date, and t_data1's own change
' event does the redrawing. Closing the options dialog also redraws.
Imports System
Imports System.Windows.Forms
Partial Public Class f_graflin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets the shared counters and clears flagregen first, because each control assignment below
    ''' can raise an event that would otherwise call DrawGraph on a half-built form.
    ''' </summary>
    Private Sub f_graflin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        curcro = 0
        valxperpan = 0
        flagnorepeat = 0
        flagregen = False
        myrntitolo = rntitolo

        ' This six-month start is only provisional: selecting index 13 in combo2 below fires its
        ' handler, which replaces it with a date four years before t_data2.
        Me.t_data1.Value = DateAdd("m", -6, Now)
        Me.t_data2.Value = Now
        ' Mono lays out a ToolStripSeparator at its own width whatever AutoSize says: margins keep the date pickers' room.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then ToolStripSeparator9.Margin = New Padding(45, 0, 45, 0) : ToolStripSeparator10.Margin = ToolStripSeparator9.Margin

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
        ' Index 13 is "4 Anni" (month entries at 0 to 9, years from 10), so the start date becomes
        ' four years back; no draw happens yet because flagregen is still False.
        combo2.SelectedIndex = 13

        combo3.Items.Add("Valore")
        combo3.Items.Add("Differenza % Totale")
        ' Raises combo3's handler, which stores 1 in tipovisg without drawing.
        combo3.SelectedIndex = 1

        combo4.Items.Add("Nulli")
        combo4.Items.Add("Lineari")
        combo4.Items.Add("Interpolati")
        combo4.SelectedIndex = 1

        ' Only from here do the picker, combo3 and options handlers redraw; the single DrawGraph
        ' call uses all the values set above.
        flagregen = True
        DrawGraph()

    End Sub

    ''' <summary>
    ''' Maps the chosen label to a month or year offset and subtracts it from t_data2, which is
    ''' never moved. Text matching no label leaves the start date unchanged. The redraw comes from
    ''' t_data1's ValueChanged, so it happens only if the date actually changes and flagregen is
    ''' True.
    ''' </summary>
    Private Sub combo2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combo2.SelectedIndexChanged

        If combo2.Text = "1 Mese" Then
            ' DateAdd clamps to the last valid day, so from 31 March one month back gives the end
            ' of February.
            Me.t_data1.Value = DateAdd("m", -1, Me.t_data2.Value)
            Exit Sub
        End If
        If combo2.Text = "2 Mesi" Then
            Me.t_data1.Value = DateAdd("m", -2, Me.t_data2.Value)
            Exit Sub
        End If
        If combo2.Text = "3 Mesi" Then
            Me.t_data1.Value = DateAdd("m", -3, Me.t_data2.Value)
            Exit Sub
        End If
        If combo2.Text = "4 Mesi" Then
            Me.t_data1.Value = DateAdd("m", -4, Me.t_data2.Value)
            Exit Sub
        End If
        If combo2.Text = "5 Mesi" Then
            Me.t_data1.Value = DateAdd("m", -5, Me.t_data2.Value)
            Exit Sub
        End If
        If combo2.Text = "6 Mesi" Then
            Me.t_data1.Value = DateAdd("m", -6, Me.t_data2.Value)
            Exit Sub
        End If
        If combo2.Text = "7 Mesi" Then
            Me.t_data1.Value = DateAdd("m", -7, Me.t_data2.Value)
            Exit Sub
        End If
        If combo2.Text = "8 Mesi" Then
            Me.t_data1.Value = DateAdd("m", -8, Me.t_data2.Value)
            Exit Sub
        End If
        If combo2.Text = "9 Mesi" Then
            Me.t_data1.Value = DateAdd("m", -9, Me.t_data2.Value)
            Exit Sub
        End If
        If combo2.Text = "10 Mesi" Then
            Me.t_data1.Value = DateAdd("m", -10, Me.t_data2.Value)
            Exit Sub
        End If
        If combo2.Text = "1 Anno" Then
            Me.t_data1.Value = DateAdd("yyyy", -1, Me.t_data2.Value)
            Exit Sub
        End If
        If combo2.Text = "2 Anni" Then
            Me.t_data1.Value = DateAdd("yyyy", -2, Me.t_data2.Value)
            Exit Sub
        End If
        If combo2.Text = "3 Anni" Then
            Me.t_data1.Value = DateAdd("yyyy", -3, Me.t_data2.Value)
            Exit Sub
        End If
        If combo2.Text = "4 Anni" Then
            Me.t_data1.Value = DateAdd("yyyy", -4, Me.t_data2.Value)
            Exit Sub
        End If
        If combo2.Text = "5 Anni" Then
            Me.t_data1.Value = DateAdd("yyyy", -5, Me.t_data2.Value)
            Exit Sub
        End If
        If combo2.Text = "6 Anni" Then
            Me.t_data1.Value = DateAdd("yyyy", -6, Me.t_data2.Value)
            Exit Sub
        End If
        If combo2.Text = "8 Anni" Then
            Me.t_data1.Value = DateAdd("yyyy", -8, Me.t_data2.Value)
            Exit Sub
        End If
        If combo2.Text = "10 Anni" Then
            Me.t_data1.Value = DateAdd("yyyy", -10, Me.t_data2.Value)
            Exit Sub
        End If
        If combo2.Text = "12 Anni" Then
            Me.t_data1.Value = DateAdd("yyyy", -12, Me.t_data2.Value)
            Exit Sub
        End If
        If combo2.Text = "15 Anni" Then
            Me.t_data1.Value = DateAdd("yyyy", -15, Me.t_data2.Value)
            Exit Sub
        End If
        If combo2.Text = "20 Anni" Then
            Me.t_data1.Value = DateAdd("yyyy", -20, Me.t_data2.Value)
            Exit Sub
        End If
        If combo2.Text = "30 Anni" Then
            Me.t_data1.Value = DateAdd("yyyy", -30, Me.t_data2.Value)
            Exit Sub
        End If

    End Sub

    Private Sub t_data1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_data1.ValueChanged
        ' Skipped while Load is still setting controls up, so startup draws once rather than on
        ' each initial assignment.
        If flagregen = True Then
            DrawGraph()
        End If
    End Sub

    ''' <summary>
    ''' Changing the end date keeps the old start date; the combo2 period is reapplied only when a
    ''' different period is selected.
    ''' </summary>
    Private Sub t_data2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_data2.ValueChanged
        If flagregen = True Then
            DrawGraph()
        End If
    End Sub

    Private Sub combo3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combo3.SelectedIndexChanged
        ' Stored even while flagregen is False, so the value is already current when Load's
        ' DrawGraph call runs.
        tipovisg = combo3.SelectedIndex
        If flagregen = True Then
            DrawGraph()
        End If
    End Sub

    Private Sub Apri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Apri.Click
        Dim frm As New f_opzioni
        ' Set before ShowDialog, which blocks until the dialog closes; the form is then disposed
        ' and the graph redrawn whatever the user chose.
        ftipoprefer = 5
        frm.ShowDialog()
        frm.Dispose()
        If flagregen = True Then
            DrawGraph()
        End If
    End Sub


End Class
