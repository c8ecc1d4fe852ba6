' Declares a button and a label for the f_titoli form and runs SaveCampi whenever the form starts
' to close.
Imports System.Globalization.CultureInfo
Imports System.Threading.Thread
Imports System.Runtime.InteropServices.Marshal
Imports VB = Microsoft.VisualBasic

Imports System.Drawing.GraphicsUnit
Imports System.Drawing.Drawing2D
Imports System.Math

Partial Public Class f_titoli
    Inherits System.Windows.Forms.Form

    Public WithEvents apriyahoo As System.Windows.Forms.Button
    Public WithEvents _lblLabels_7 As System.Windows.Forms.Label

    ''' <summary>
    ''' SaveCampi runs before the form closes; e.Cancel is never set here, so this handler never
    ''' stops the close.
    ''' </summary>
    Private Sub f_titoli_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveCampi()
    End Sub

End Class
