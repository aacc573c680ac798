<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Revert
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Revert))
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.rb10xbar = New System.Windows.Forms.RadioButton()
    Me.rbcwbar = New System.Windows.Forms.RadioButton()
    Me.rbdxcountry = New System.Windows.Forms.RadioButton()
    Me.rbPrefix = New System.Windows.Forms.RadioButton()
    Me.rbcounty = New System.Windows.Forms.RadioButton()
    Me.rbDigital = New System.Windows.Forms.RadioButton()
    Me.rbMobile = New System.Windows.Forms.RadioButton()
    Me.rbvp = New System.Windows.Forms.RadioButton()
    Me.RadioButton1 = New System.Windows.Forms.RadioButton()
    Me.rbComplete = New System.Windows.Forms.RadioButton()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.btnProcess = New System.Windows.Forms.Button()
    Me.TextBox1 = New System.Windows.Forms.TextBox()
    Me.cbodate = New System.Windows.Forms.ComboBox()
    Me.dgv = New System.Windows.Forms.DataGridView()
    Me.GroupBox1.SuspendLayout()
    CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.rbvp)
    Me.GroupBox1.Controls.Add(Me.rbMobile)
    Me.GroupBox1.Controls.Add(Me.rbDigital)
    Me.GroupBox1.Controls.Add(Me.rbcounty)
    Me.GroupBox1.Controls.Add(Me.rbPrefix)
    Me.GroupBox1.Controls.Add(Me.rbdxcountry)
    Me.GroupBox1.Controls.Add(Me.rbcwbar)
    Me.GroupBox1.Controls.Add(Me.rb10xbar)
    Me.GroupBox1.Location = New System.Drawing.Point(12, 225)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(418, 100)
    Me.GroupBox1.TabIndex = 0
    Me.GroupBox1.TabStop = false
    Me.GroupBox1.Text = "Which Award Submission"
    '
    'rb10xbar
    '
    Me.rb10xbar.AutoSize = true
    Me.rb10xbar.Location = New System.Drawing.Point(22, 30)
    Me.rb10xbar.Name = "rb10xbar"
    Me.rb10xbar.Size = New System.Drawing.Size(82, 25)
    Me.rb10xbar.TabIndex = 0
    Me.rb10xbar.TabStop = true
    Me.rb10xbar.Tag = "0"
    Me.rb10xbar.Text = "10X Bar"
    Me.rb10xbar.UseVisualStyleBackColor = true
    '
    'rbcwbar
    '
    Me.rbcwbar.AutoSize = true
    Me.rbcwbar.Location = New System.Drawing.Point(130, 30)
    Me.rbcwbar.Name = "rbcwbar"
    Me.rbcwbar.Size = New System.Drawing.Size(80, 25)
    Me.rbcwbar.TabIndex = 1
    Me.rbcwbar.TabStop = true
    Me.rbcwbar.Tag = "2"
    Me.rbcwbar.Text = "CW Bar"
    Me.rbcwbar.UseVisualStyleBackColor = true
    '
    'rbdxcountry
    '
    Me.rbdxcountry.AutoSize = true
    Me.rbdxcountry.Location = New System.Drawing.Point(226, 30)
    Me.rbdxcountry.Name = "rbdxcountry"
    Me.rbdxcountry.Size = New System.Drawing.Size(108, 25)
    Me.rbdxcountry.TabIndex = 2
    Me.rbdxcountry.TabStop = true
    Me.rbdxcountry.Tag = "4"
    Me.rbdxcountry.Text = "DX Country"
    Me.rbdxcountry.UseVisualStyleBackColor = true
    '
    'rbPrefix
    '
    Me.rbPrefix.AutoSize = true
    Me.rbPrefix.Location = New System.Drawing.Point(340, 30)
    Me.rbPrefix.Name = "rbPrefix"
    Me.rbPrefix.Size = New System.Drawing.Size(67, 25)
    Me.rbPrefix.TabIndex = 3
    Me.rbPrefix.TabStop = true
    Me.rbPrefix.Tag = "6"
    Me.rbPrefix.Text = "Prefix"
    Me.rbPrefix.UseVisualStyleBackColor = true
    '
    'rbcounty
    '
    Me.rbcounty.AutoSize = true
    Me.rbcounty.Location = New System.Drawing.Point(22, 69)
    Me.rbcounty.Name = "rbcounty"
    Me.rbcounty.Size = New System.Drawing.Size(102, 25)
    Me.rbcounty.TabIndex = 4
    Me.rbcounty.TabStop = true
    Me.rbcounty.Tag = "1"
    Me.rbcounty.Text = "US County"
    Me.rbcounty.UseVisualStyleBackColor = true
    '
    'rbDigital
    '
    Me.rbDigital.AutoSize = true
    Me.rbDigital.Location = New System.Drawing.Point(130, 69)
    Me.rbDigital.Name = "rbDigital"
    Me.rbDigital.Size = New System.Drawing.Size(73, 25)
    Me.rbDigital.TabIndex = 5
    Me.rbDigital.TabStop = true
    Me.rbDigital.Tag = "3"
    Me.rbDigital.Text = "Digital"
    Me.rbDigital.UseVisualStyleBackColor = true
    '
    'rbMobile
    '
    Me.rbMobile.AutoSize = true
    Me.rbMobile.Location = New System.Drawing.Point(226, 69)
    Me.rbMobile.Name = "rbMobile"
    Me.rbMobile.Size = New System.Drawing.Size(76, 25)
    Me.rbMobile.TabIndex = 6
    Me.rbMobile.TabStop = true
    Me.rbMobile.Tag = "5"
    Me.rbMobile.Text = "Mobile"
    Me.rbMobile.UseVisualStyleBackColor = true
    '
    'rbvp
    '
    Me.rbvp.AutoSize = true
    Me.rbvp.Location = New System.Drawing.Point(340, 69)
    Me.rbvp.Name = "rbvp"
    Me.rbvp.Size = New System.Drawing.Size(47, 25)
    Me.rbvp.TabIndex = 7
    Me.rbvp.TabStop = true
    Me.rbvp.Tag = "7"
    Me.rbvp.Text = "VP"
    Me.rbvp.UseVisualStyleBackColor = true
    '
    'RadioButton1
    '
    Me.RadioButton1.AutoSize = true
    Me.RadioButton1.Enabled = false
    Me.RadioButton1.Location = New System.Drawing.Point(436, 234)
    Me.RadioButton1.Name = "RadioButton1"
    Me.RadioButton1.Size = New System.Drawing.Size(160, 25)
    Me.RadioButton1.TabIndex = 1
    Me.RadioButton1.Text = "Individual Contacts"
    Me.RadioButton1.UseVisualStyleBackColor = true
    '
    'rbComplete
    '
    Me.rbComplete.AutoSize = true
    Me.rbComplete.Checked = true
    Me.rbComplete.Location = New System.Drawing.Point(436, 255)
    Me.rbComplete.Name = "rbComplete"
    Me.rbComplete.Size = New System.Drawing.Size(180, 25)
    Me.rbComplete.TabIndex = 2
    Me.rbComplete.TabStop = true
    Me.rbComplete.Text = "Compete Submission "
    Me.rbComplete.UseVisualStyleBackColor = true
    '
    'Label1
    '
    Me.Label1.AutoSize = true
    Me.Label1.Location = New System.Drawing.Point(436, 282)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(184, 21)
    Me.Label1.TabIndex = 4
    Me.Label1.Text = "Select a Submission Date"
    '
    'btnProcess
    '
    Me.btnProcess.Location = New System.Drawing.Point(625, 300)
    Me.btnProcess.Name = "btnProcess"
    Me.btnProcess.Size = New System.Drawing.Size(75, 32)
    Me.btnProcess.TabIndex = 5
    Me.btnProcess.Text = "Process"
    Me.btnProcess.UseVisualStyleBackColor = true
    '
    'TextBox1
    '
    Me.TextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.TextBox1.Location = New System.Drawing.Point(5, 0)
    Me.TextBox1.Multiline = true
    Me.TextBox1.Name = "TextBox1"
    Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.TextBox1.Size = New System.Drawing.Size(705, 216)
    Me.TextBox1.TabIndex = 6
    Me.TextBox1.Text = resources.GetString("TextBox1.Text")
    '
    'cbodate
    '
    Me.cbodate.FormattingEnabled = true
    Me.cbodate.Location = New System.Drawing.Point(446, 307)
    Me.cbodate.Name = "cbodate"
    Me.cbodate.Size = New System.Drawing.Size(170, 29)
    Me.cbodate.TabIndex = 7
    '
    'dgv
    '
    Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.dgv.Location = New System.Drawing.Point(12, 344)
    Me.dgv.Name = "dgv"
    Me.dgv.Size = New System.Drawing.Size(688, 194)
    Me.dgv.TabIndex = 8
    '
    'Revert
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(9!, 21!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(712, 550)
    Me.Controls.Add(Me.dgv)
    Me.Controls.Add(Me.cbodate)
    Me.Controls.Add(Me.TextBox1)
    Me.Controls.Add(Me.btnProcess)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.rbComplete)
    Me.Controls.Add(Me.RadioButton1)
    Me.Controls.Add(Me.GroupBox1)
    Me.Font = New System.Drawing.Font("Segoe UI", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.MaximizeBox = false
    Me.MinimizeBox = false
    Me.Name = "Revert"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Submission Reversal"
    Me.GroupBox1.ResumeLayout(false)
    Me.GroupBox1.PerformLayout
    CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit
    Me.ResumeLayout(false)
    Me.PerformLayout

End Sub

  Friend WithEvents GroupBox1 As GroupBox
  Friend WithEvents rbvp As RadioButton
  Friend WithEvents rbMobile As RadioButton
  Friend WithEvents rbDigital As RadioButton
  Friend WithEvents rbcounty As RadioButton
  Friend WithEvents rbPrefix As RadioButton
  Friend WithEvents rbdxcountry As RadioButton
  Friend WithEvents rbcwbar As RadioButton
  Friend WithEvents rb10xbar As RadioButton
  Friend WithEvents RadioButton1 As RadioButton
  Friend WithEvents rbComplete As RadioButton
  Friend WithEvents Label1 As Label
  Friend WithEvents btnProcess As Button
  Friend WithEvents TextBox1 As TextBox
  Friend WithEvents cbodate As ComboBox
  Friend WithEvents dgv As DataGridView
End Class
