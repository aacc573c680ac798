Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ZipCodesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblOffLine As System.Windows.Forms.ToolStripLabel
    Friend WithEvents lblNumLock As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ClearEditorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDXSpot As System.Windows.Forms.Button
    Friend WithEvents tsProgramUpdate As System.Windows.Forms.ToolStripLabel
    Friend WithEvents UpdateCountryPrefixToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
