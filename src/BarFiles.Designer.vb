<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BarFiles
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        dgv = New DataGridView()
        btnClose = New Button()
        lblFileName = New Label()
        lblRecords = New Label()
        CType(dgv, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' dgv
        ' 
        dgv.AllowUserToAddRows = False
        dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        dgv.Dock = DockStyle.Bottom
        dgv.Location = New Point(0, 74)
        dgv.Name = "dgv"
        dgv.RowHeadersVisible = False
        dgv.Size = New Size(1005, 436)
        dgv.TabIndex = 0
        ' 
        ' btnClose
        ' 
        btnClose.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        btnClose.Location = New Point(918, 20)
        btnClose.Name = "btnClose"
        btnClose.Size = New Size(75, 31)
        btnClose.TabIndex = 1
        btnClose.Text = "Close"
        btnClose.UseVisualStyleBackColor = True
        ' 
        ' lblFileName
        ' 
        lblFileName.AutoSize = True
        lblFileName.Location = New Point(12, 9)
        lblFileName.Name = "lblFileName"
        lblFileName.Size = New Size(56, 21)
        lblFileName.TabIndex = 2
        lblFileName.Text = "Label1"
        ' 
        ' lblRecords
        ' 
        lblRecords.AutoSize = True
        lblRecords.Font = New Font("Segoe UI", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblRecords.Location = New Point(12, 39)
        lblRecords.Name = "lblRecords"
        lblRecords.Size = New Size(74, 21)
        lblRecords.TabIndex = 3
        lblRecords.Text = "Records:"
        ' 
        ' BarFiles
        ' 
        AutoScaleDimensions = New SizeF(9F, 21F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(1005, 510)
        Controls.Add(lblRecords)
        Controls.Add(lblFileName)
        Controls.Add(btnClose)
        Controls.Add(dgv)
        Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        FormBorderStyle = FormBorderStyle.FixedDialog
        Margin = New Padding(4, 5, 4, 5)
        MaximizeBox = False
        MinimizeBox = False
        Name = "BarFiles"
        StartPosition = FormStartPosition.CenterParent
        Text = "BarFiles"
        CType(dgv, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents dgv As DataGridView
    Friend WithEvents btnClose As Button
    Friend WithEvents lblFileName As Label
    Friend WithEvents lblRecords As Label
End Class
