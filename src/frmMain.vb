Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' WithEvents lets handlers elsewhere in this partial class attach to these menu items through
    ''' Handles clauses; each field holds Nothing until it is assigned.
    ''' </summary>
    Public WithEvents mnuEdit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuRegister As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSeeDoc As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSeeReadMe As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpSeeLog As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSeeResults As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The MenuStrip is its own field, separate from the items above, so each item can be reached
    ''' directly without searching the strip's item collection.
    ''' </summary>
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
#End Region
End Class
