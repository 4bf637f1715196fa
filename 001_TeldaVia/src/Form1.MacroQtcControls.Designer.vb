Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblSerialNumber As Label
    Friend WithEvents CheckForUpdateToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents mnuMacro As ToolStripMenuItem
    Friend WithEvents mnuMacro1 As ToolStripMenuItem
    Friend WithEvents mnuMacro2 As ToolStripMenuItem
    Friend WithEvents mnuMacro3 As ToolStripMenuItem
    Friend WithEvents mnuMacro4 As ToolStripMenuItem
    Friend WithEvents mnuMacro5 As ToolStripMenuItem
    Friend WithEvents mnuMacro6 As ToolStripMenuItem
    Friend WithEvents mnuMacro7 As ToolStripMenuItem
    Friend WithEvents mnuMacro8 As ToolStripMenuItem
    Friend WithEvents mnuMacro9 As ToolStripMenuItem
    Friend WithEvents mnuMacro10 As ToolStripMenuItem
    Friend WithEvents ShowMacroMenuToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents mnuTopMost As ToolStripMenuItem
    Friend WithEvents ImportMacrosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExportMacrosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem5 As ToolStripSeparator
    Friend WithEvents HideTXWindowToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents mnuQTC As ContextMenuStrip
    Friend WithEvents mnuQTCText As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents mnuQTCHeader As ToolStripMenuItem
    Friend WithEvents mnuSendQTC As ToolStripMenuItem
    Friend WithEvents LogResentQTCToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LogQTC1ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LogQTG2ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LogQTC3ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LogQTC4ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LogQTC5ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LogQTC6ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LogQTC7ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LogQTC8ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LogQTC9ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LogQTC10ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DefaultFontSelectionToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SendToCounty1 As ToolStripMenuItem
    Friend WithEvents SendToCounty2 As ToolStripMenuItem
    Friend WithEvents SendToCounty3 As ToolStripMenuItem
    Friend WithEvents TableLayoutRadio As TableLayoutPanel
    Friend WithEvents lblRig As Label
    Friend WithEvents lblFreq As Label
End Class
