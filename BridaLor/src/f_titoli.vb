' Declares the controls and window state of a Windows Forms window, plus the designer-style
' teardown and construction around them. Each control is a Friend WithEvents field, so event
' handlers can bind to it with Handles clauses and other code in the same assembly can read or set
' its values directly. The constructor runs InitializeComponent first, and every control field
' stays Nothing until that call assigns it. Dispose releases the designer's component container
' only on an explicit dispose, then always hands off to the base Form. The three plain fields at
' the end keep per-instance state and start at zero for each new window.
Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f_titoli
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the component container throws,
        ' so the form's own window handle and child controls are still released.
        Try
            ' disposing is True only on an explicit Dispose call, not during finalization, when
            ' other managed objects may already be collected. components is Nothing when no
            ' container-hosted components were ever created, so the check avoids a
            ' NullReferenceException.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call comes last so the form's own resources are freed after the components
            ' it owns.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' VB turns each WithEvents field into a property. Assigning a new control to it detaches the
    ''' Handles-bound handlers from the old instance and attaches them to the new one. Setting it to
    ''' Nothing leaves no handlers attached.
    ''' </summary>
    Friend WithEvents t_sogliaadx As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents t_sogliapc As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents t_sogliavol As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents t_sogliamacd As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents t_sogliaobv As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents t_sogliaroc As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents ElaboraGenetico As System.Windows.Forms.Button
    Friend WithEvents ConsultaGenetico As System.Windows.Forms.Button
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents l_dtalelab As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents t_ggfr As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents ch_AttivaFR As System.Windows.Forms.CheckBox
    Friend WithEvents ScegliT1 As System.Windows.Forms.Button
    Friend WithEvents t_Titolo1 As System.Windows.Forms.TextBox
    Friend WithEvents ScegliT2 As System.Windows.Forms.Button
    Friend WithEvents t_Titolo2 As System.Windows.Forms.TextBox
    Friend WithEvents t_rnbenchmark As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents t_rnvaluta As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents ck_trading As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents t_tslsoglia As System.Windows.Forms.TextBox
    Friend WithEvents t_tslnumgg As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents ck_trailstoploss As System.Windows.Forms.CheckBox
    Friend WithEvents modificasltp As System.Windows.Forms.Button
    Friend WithEvents ck_tssecondario As System.Windows.Forms.CheckBox
    Friend WithEvents ck_tsprimario As System.Windows.Forms.CheckBox
    Friend WithEvents ck_ptlribasso As System.Windows.Forms.CheckBox
    Friend WithEvents ck_ptlrialzo As System.Windows.Forms.CheckBox
    Friend WithEvents ck_takeprofit As System.Windows.Forms.CheckBox
    Friend WithEvents ck_stoploss As System.Windows.Forms.CheckBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ch_metastock As System.Windows.Forms.CheckBox
    Friend WithEvents l_filemetastock As System.Windows.Forms.Label
    Friend WithEvents l_ultimoval As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents EditDati As System.Windows.Forms.Button
    Friend WithEvents l_data2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents l_data1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents t_paese As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents t_rating As System.Windows.Forms.TextBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents t_rendimento As System.Windows.Forms.TextBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents t_cedola As System.Windows.Forms.TextBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents t_lottominimo As System.Windows.Forms.TextBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents t_mercato As System.Windows.Forms.TextBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents t_isin As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A ComboBox carries both a SelectedIndex and its Text, and the two can differ when the user
    ''' types free text, so code reading it must choose which one to use.
    ''' </summary>
    Friend WithEvents Combo5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents t_emittente As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Unlike the text boxes, this control yields a typed Date through its Value property, so no
    ''' string parsing is needed to read it. Value always holds a date, even when the field has
    ''' never been set.
    ''' </summary>
    Friend WithEvents t_dtscad As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents t_tickerbloomberg As System.Windows.Forms.TextBox
    Friend WithEvents t_ggcmo As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents t_ggmmcmo As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents importanagrafica As System.Windows.Forms.Button
    Friend WithEvents c_commento As System.Windows.Forms.ComboBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents EditListeYahoo As System.Windows.Forms.Button
    Friend WithEvents aiuto As System.Windows.Forms.Button
    Friend WithEvents AiutoForzaRelativa As System.Windows.Forms.Button
    Friend WithEvents AiutoTSSecondari As System.Windows.Forms.Button
    Friend WithEvents AiutoTSPrincipale As System.Windows.Forms.Button
    Friend WithEvents AiutoObbligazioni As System.Windows.Forms.Button
    Friend WithEvents AiutoAllarmi As System.Windows.Forms.Button
    Friend WithEvents ch_AttivaTSVol As System.Windows.Forms.CheckBox
    Friend WithEvents l_text As System.Windows.Forms.Label
    ''' <summary>
    ''' These fields are filled only by InitializeComponent. Any access before the constructor
    ''' finishes finds Nothing.
    ''' </summary>
    Friend WithEvents Picture1 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' These fields have no initializer, so each new instance of the form starts with all three at
    ''' 0. None of them is reset by Dispose.
    ''' </summary>
    Dim nosavedata As Integer
    Dim numrigacurr As Integer
    ''' <summary>
    ''' numrigacurrrn is a Long while numrigacurr is an Integer. A value copied from numrigacurrrn
    ''' into numrigacurr throws OverflowException above 2,147,483,647, for example at 3,000,000,000.
    ''' </summary>
    Dim numrigacurrrn As Long

    ''' <summary>
    ''' InitializeComponent must run before any other statement is added here, because it assigns
    ''' the WithEvents control fields. Code placed after it can then safely set control values or
    ''' attach handlers.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
