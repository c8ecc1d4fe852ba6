' Part of the main Windows Forms window, declaring its toolbar button, menu items and separator as
' Friend WithEvents fields plus a private integer field, next to the designer's component
' container.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods in this partial class bind to these controls' events with Handles
    ''' clauses, and Friend makes the fields reachable anywhere in the assembly.
    ''' </summary>
    Friend WithEvents EffettuaIlTestSuiTSVolumiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AggiornaWinborsaButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents AggiornaWinborsa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RichiediAbbonamentoDati As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RichiediAbbonamentoDati2 As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' As an Integer field, it holds 0 until code assigns it.
    ''' </summary>
    Private m_ChildFormNumber As Integer
End Class
