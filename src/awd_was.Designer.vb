<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class awd_was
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.layoutMain = New System.Windows.Forms.TableLayoutPanel()
        Me.layoutButtons = New System.Windows.Forms.TableLayoutPanel()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.btnSubmit = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.gbApplication = New System.Windows.Forms.GroupBox()
        Me.rbmobile = New System.Windows.Forms.RadioButton()
        Me.rbvp = New System.Windows.Forms.RadioButton()
        Me.rb10x = New System.Windows.Forms.RadioButton()
        Me.gbConfiguration = New System.Windows.Forms.GroupBox()
        Me.cbLast = New System.Windows.Forms.CheckBox()
        Me.cbAKHI = New System.Windows.Forms.CheckBox()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.state = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.vp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tenten = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.callsign = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.opname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ctxdate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.layoutMain.SuspendLayout()
        Me.layoutButtons.SuspendLayout()
        Me.gbApplication.SuspendLayout()
        Me.gbConfiguration.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'layoutMain
        '
        Me.layoutMain.ColumnCount = 3
        Me.layoutMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.layoutMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutMain.Controls.Add(Me.layoutButtons, 2, 0)
        Me.layoutMain.Controls.Add(Me.gbApplication, 0, 0)
        Me.layoutMain.Controls.Add(Me.gbConfiguration, 1, 0)
        Me.layoutMain.Controls.Add(Me.dgv, 0, 1)
        Me.layoutMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutMain.Location = New System.Drawing.Point(0, 0)
        Me.layoutMain.Name = "layoutMain"
        Me.layoutMain.RowCount = 2
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.Size = New System.Drawing.Size(628, 526)
        Me.layoutMain.TabIndex = 0
        '
        'layoutButtons
        '
        Me.layoutButtons.AutoSize = True
        Me.layoutButtons.ColumnCount = 1
        Me.layoutButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.layoutButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutButtons.Controls.Add(Me.btnHelp, 0, 0)
        Me.layoutButtons.Controls.Add(Me.btnSubmit, 0, 1)
        Me.layoutButtons.Controls.Add(Me.btnClose, 0, 2)
        Me.layoutButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutButtons.Location = New System.Drawing.Point(538, 3)
        Me.layoutButtons.Name = "layoutButtons"
        Me.layoutButtons.Padding = New System.Windows.Forms.Padding(3)
        Me.layoutButtons.RowCount = 3
        Me.layoutButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.layoutButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.layoutButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.layoutButtons.Size = New System.Drawing.Size(87, 137)
        Me.layoutButtons.TabIndex = 0
        '
        'btnHelp
        '
        Me.btnHelp.AutoSize = True
        Me.btnHelp.Location = New System.Drawing.Point(6, 6)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(75, 31)
        Me.btnHelp.TabIndex = 0
        Me.btnHelp.Text = "Help"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'btnSubmit
        '
        Me.btnSubmit.AutoSize = True
        Me.btnSubmit.Location = New System.Drawing.Point(6, 49)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(75, 31)
        Me.btnSubmit.TabIndex = 1
        Me.btnSubmit.Text = "Submit"
        Me.btnSubmit.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.AutoSize = True
        Me.btnClose.Location = New System.Drawing.Point(6, 92)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 31)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'gbApplication
        '
        Me.gbApplication.Controls.Add(Me.rbmobile)
        Me.gbApplication.Controls.Add(Me.rbvp)
        Me.gbApplication.Controls.Add(Me.rb10x)
        Me.gbApplication.Location = New System.Drawing.Point(3, 3)
        Me.gbApplication.Name = "gbApplication"
        Me.gbApplication.Size = New System.Drawing.Size(180, 137)
        Me.gbApplication.TabIndex = 1
        Me.gbApplication.TabStop = False
        Me.gbApplication.Text = "WAS Application Type"
        '
        'rbmobile
        '
        Me.rbmobile.AutoSize = True
        Me.rbmobile.Location = New System.Drawing.Point(9, 103)
        Me.rbmobile.Name = "rbmobile"
        Me.rbmobile.Size = New System.Drawing.Size(76, 25)
        Me.rbmobile.TabIndex = 2
        Me.rbmobile.Text = "Mobile"
        Me.rbmobile.UseVisualStyleBackColor = True
        '
        'rbvp
        '
        Me.rbvp.AutoSize = True
        Me.rbvp.Location = New System.Drawing.Point(9, 69)
        Me.rbvp.Name = "rbvp"
        Me.rbvp.Size = New System.Drawing.Size(47, 25)
        Me.rbvp.TabIndex = 1
        Me.rbvp.Text = "VP"
        Me.rbvp.UseVisualStyleBackColor = True
        '
        'rb10x
        '
        Me.rb10x.AutoSize = True
        Me.rb10x.Checked = True
        Me.rb10x.Location = New System.Drawing.Point(9, 35)
        Me.rb10x.Name = "rb10x"
        Me.rb10x.Size = New System.Drawing.Size(55, 25)
        Me.rb10x.TabIndex = 0
        Me.rb10x.TabStop = True
        Me.rb10x.Text = "10X"
        Me.rb10x.UseVisualStyleBackColor = True
        '
        'gbConfiguration
        '
        Me.gbConfiguration.Controls.Add(Me.cbLast)
        Me.gbConfiguration.Controls.Add(Me.cbAKHI)
        Me.gbConfiguration.Location = New System.Drawing.Point(189, 3)
        Me.gbConfiguration.Name = "gbConfiguration"
        Me.gbConfiguration.Size = New System.Drawing.Size(343, 137)
        Me.gbConfiguration.TabIndex = 2
        Me.gbConfiguration.TabStop = False
        Me.gbConfiguration.Text = "Configuration"
        '
        'cbLast
        '
        Me.cbLast.AutoSize = True
        Me.cbLast.Location = New System.Drawing.Point(20, 92)
        Me.cbLast.Name = "cbLast"
        Me.cbLast.Size = New System.Drawing.Size(197, 25)
        Me.cbLast.TabIndex = 1
        Me.cbLast.Text = "Start with Latest Contact"
        Me.cbLast.UseVisualStyleBackColor = True
        '
        'cbAKHI
        '
        Me.cbAKHI.AutoSize = True
        Me.cbAKHI.Location = New System.Drawing.Point(20, 42)
        Me.cbAKHI.Name = "cbAKHI"
        Me.cbAKHI.Size = New System.Drawing.Size(251, 25)
        Me.cbAKHI.TabIndex = 0
        Me.cbAKHI.Text = "Use State/Country for HI and AK"
        Me.cbAKHI.UseVisualStyleBackColor = True
        '
        'dgv
        '
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.state, Me.vp, Me.tenten, Me.callsign, Me.opname, Me.ctxdate})
        Me.layoutMain.SetColumnSpan(Me.dgv, 3)
        Me.dgv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv.EnableHeadersVisualStyles = False
        Me.dgv.Location = New System.Drawing.Point(3, 146)
        Me.dgv.Name = "dgv"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(622, 377)
        Me.dgv.TabIndex = 3
        '
        'state
        '
        Me.state.HeaderText = "State"
        Me.state.Name = "state"
        Me.state.Width = 120
        '
        'vp
        '
        Me.vp.HeaderText = "VP"
        Me.vp.Name = "vp"
        Me.vp.Width = 85
        '
        'tenten
        '
        Me.tenten.HeaderText = "Ten-Ten"
        Me.tenten.Name = "tenten"
        Me.tenten.Width = 90
        '
        'callsign
        '
        Me.callsign.HeaderText = "Callsign"
        Me.callsign.Name = "callsign"
        Me.callsign.Width = 105
        '
        'opname
        '
        Me.opname.HeaderText = "Name"
        Me.opname.Name = "opname"
        Me.opname.Width = 90
        '
        'ctxdate
        '
        Me.ctxdate.HeaderText = "CTX Date"
        Me.ctxdate.Name = "ctxdate"
        Me.ctxdate.Width = 120
        '
        'awd_was
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(628, 526)
        Me.Controls.Add(Me.layoutMain)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "awd_was"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "WAS Award Utility"
        Me.layoutMain.ResumeLayout(False)
        Me.layoutMain.PerformLayout()
        Me.layoutButtons.ResumeLayout(False)
        Me.layoutButtons.PerformLayout()
        Me.gbApplication.ResumeLayout(False)
        Me.gbApplication.PerformLayout()
        Me.gbConfiguration.ResumeLayout(False)
        Me.gbConfiguration.PerformLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents layoutMain As TableLayoutPanel
    Friend WithEvents layoutButtons As TableLayoutPanel
    Friend WithEvents btnHelp As Button
    Friend WithEvents btnSubmit As Button
    Friend WithEvents btnClose As Button
    Friend WithEvents gbApplication As GroupBox
    Friend WithEvents rbmobile As RadioButton
    Friend WithEvents rbvp As RadioButton
    Friend WithEvents rb10x As RadioButton
    Friend WithEvents gbConfiguration As GroupBox
    Friend WithEvents cbLast As CheckBox
    Friend WithEvents cbAKHI As CheckBox
    Friend WithEvents dgv As DataGridView
    Friend WithEvents state As DataGridViewTextBoxColumn
    Friend WithEvents vp As DataGridViewTextBoxColumn
    Friend WithEvents tenten As DataGridViewTextBoxColumn
    Friend WithEvents callsign As DataGridViewTextBoxColumn
    Friend WithEvents opname As DataGridViewTextBoxColumn
    Friend WithEvents ctxdate As DataGridViewTextBoxColumn
End Class
