' Holds the Dispose override, the WithEvents control fields and the private per-instance fields of
' the Windows Form f_grafse, a partial class whose fields keep state between calls to its members.
' Option Strict Off allows late binding and implicit narrowing conversions, which matters for the
' Object-typed fields declared below. The constructor must call InitializeComponent before the
' form is used, so that the control fields are set.
Option Strict Off
Imports MetaStockFL
Imports Ionic.Zip
Imports System.Drawing.Imaging
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f_grafse
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is always disposed, even if disposing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone. The Nothing check covers a form that never created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls. Assigning a new control to one of
    ''' these fields moves its handlers from the old control to the new one.
    ''' </summary>
    Friend WithEvents vispivot As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Separat_DEMA As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VisualDEMA As System.Windows.Forms.ToolStripButton
    Friend WithEvents EditDatiDEMA As System.Windows.Forms.ToolStripButton
    Friend WithEvents ApriPortDEMA As System.Windows.Forms.ToolStripButton
    Friend WithEvents AnnotTrading As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Aiuto As System.Windows.Forms.ToolStripButton
    Friend WithEvents vistsvol As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Dim at class level declares a Private field, the same as the Private lines below.
    ''' </summary>
    Dim ParametriATT As StructParamAT
    Dim GraficoAvanzato As StructGraficoAvanzato
    Dim myrntitolo As Long
    Dim flagregen As Boolean
    Dim fileportdema As String
    Private scalax As Single
    Private scalayv As Single
    Private scalayg As Single
    Private scalayi As Single
    Private xarea As Long
    Private yarea As Long
    Private sb1 As Long
    Private sb2 As Long
    Private sb3 As Long
    Private sb4 As Long
    Private hvol As Long
    Private hind As Long
    Private hgra As Long
    Private lgra As Long
    Private minass As Single
    Private maxass As Single
    Private minvol As Single
    Private maxvol As Single
    Private minind As Single
    Private maxind As Single
    Private ovx As Long
    Private ovy As Long
    Private ogx As Long
    Private ogy As Long
    Private oix As Long
    Private oiy As Long
    Private stepdt As Long
    Private stepgr As Single
    Private stepvl As Single
    Private dragtip As Integer
    ''' <summary>
    ''' A single As clause after a comma list gives every name in it the type Single.
    ''' </summary>
    Private linep1x, linep1y, linep2x, linep2y, linep3x, linep3y As Single
    Private tind As Integer
    Private stesto As String
    Private rnslotptmp As Long
    Private origyfib As Single
    Private rezfactor As Integer
    Private rezyfactor As Integer
    Private xprec As Long
    Private yprec As Long
    Private curcro As Integer
    Private valperdiff As Single
    Private nishift As Integer
    Private tipovisg As Integer
    Private numval As Integer
    Private numval2 As Integer
    Private volmpr As Single
    Private valpr As Single
    Private mm1pr As Single
    Private mm2pr As Single
    Private mm3pr As Single
    Private bol1pr, bol2pr As Single
    Private psarpr As Single
    Private indpr As Single
    Private mmipr As Single
    Private eqlpr As Single
    Private sformv As String
    Private stitolog As String
    Private nytmp As Integer
    Private divisv As Single
    Private arrot As Single
    Private ik As Single
    Private demapr, smapr As Single
    ''' <summary>
    ''' These are typed Object, so under Option Strict Off any member access or conversion on them
    ''' is late-bound and resolved at run time.
    ''' </summary>
    Private dtini, dtini2, dtfin As Object
    ''' <summary>
    ''' Declared without bounds, this array stays Nothing until ReDim sizes it.
    ''' </summary>
    Private VettDatiGiorno() As DatiGiorno
    ''' <summary>
    ''' Upper bound 100 gives 101 slots, indexed 0 to 100, in both this array and VettOpeDEMA.
    ''' </summary>
    Dim VettDtDEMA(100) As Object
    Dim VettOpeDEMA(100) As Integer
    Private NumOpeDEMA As Integer
    Private ValPivot1S, ValPivot1R, ValPivot2S, ValPivot2R, ValPivot3S, ValPivot3R As Single
    Private flagscrollarea As Integer
    Private posyscroll As Integer
    Private tipscrollarea As Integer
    Private valxperpan As Integer
    Private flagnorepeat As Integer

    ''' <summary>
    ''' InitializeComponent runs first, so the WithEvents fields hold their controls before any
    ''' handler can fire.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
