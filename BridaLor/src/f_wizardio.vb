<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f_wizardio
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form releases its window handle even if disposing the
        ' component list throws.
        Try
            ' When disposing is False the call comes from the finalizer, and other managed objects
            ' must not be touched then. The list stays Nothing when the form holds no designer
            ' components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This must run on every path, including the finalizer path, or the form's handle is
            ' never released.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim attendi As Int32
    Dim nscheda As Int32
    ''' <summary>
    ''' The number is the upper bound, not the length, so this array holds 12 strings, indexes 0 to
    ''' 11. Loops over it must run up to 11 inclusive.
    ''' </summary>
    Dim header(11) As String
    ''' <summary>
    ''' This holds Nothing, not an empty string, until it is assigned.
    ''' </summary>
    Dim path_input as String

    ''' <summary>
    ''' InitializeComponent must run before any control field is used. Until then every field is
    ''' Nothing and no Handles clause is attached.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
