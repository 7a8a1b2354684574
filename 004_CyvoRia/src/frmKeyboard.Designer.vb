Partial Class frmKeyboard
    Inherits System.Windows.Forms.Form

#Region " TOOLSTRIP MENU "

    Friend WithEvents mnuMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFILE As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuVIEW As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTextSize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSmall As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMedium As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLarge As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBold As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWINDOW As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHELP As System.Windows.Forms.ToolStripMenuItem

#End Region

    Friend WithEvents PanelKeys As System.Windows.Forms.Panel
    Friend WithEvents ButtonM As Button
    Friend WithEvents ButtonC As Button
    Friend WithEvents ButtonV As Button
    Friend WithEvents ButtonOem5 As Button
    Friend WithEvents ButtonOem7 As Button
    Friend WithEvents ButtonOem1 As Button
    Friend WithEvents ButtonL As Button
    Friend WithEvents ButtonK As Button
    Friend WithEvents ButtonJ As Button
    Friend WithEvents ButtonH As Button
    Friend WithEvents ButtonG As Button
    Friend WithEvents ButtonF As Button
    Friend WithEvents ButtonD As Button
    Friend WithEvents ButtonS As Button
    Friend WithEvents ButtonA As Button
    Friend WithEvents ButtonLShift As Button
    Friend WithEvents ButtonOem6 As Button
    Friend WithEvents ButtonOem4 As Button
    Friend WithEvents ButtonP As Button
    Friend WithEvents ButtonO As Button
End Class
