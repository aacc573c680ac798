<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class awd_bar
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
        Me.components = New System.ComponentModel.Container()
        Me.LayoutMain = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LayoutBarFile = New System.Windows.Forms.TableLayoutPanel()
        Me.rb10X_bar = New System.Windows.Forms.RadioButton()
        Me.rbCP_Bar = New System.Windows.Forms.RadioButton()
        Me.rbCW_Bar = New System.Windows.Forms.RadioButton()
        Me.rbM_Bar = New System.Windows.Forms.RadioButton()
        Me.rbPFX_Bar = New System.Windows.Forms.RadioButton()
        Me.rbDIG_Bar = New System.Windows.Forms.RadioButton()
        Me.gbOperations = New System.Windows.Forms.GroupBox()
        Me.lblRecords = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnAvailable = New System.Windows.Forms.RadioButton()
        Me.rbSubmitted = New System.Windows.Forms.RadioButton()
        Me.gbBarType = New System.Windows.Forms.GroupBox()
        Me.rbDigital = New System.Windows.Forms.RadioButton()
        Me.rbPrefix = New System.Windows.Forms.RadioButton()
        Me.rbMobile = New System.Windows.Forms.RadioButton()
        Me.rbCW = New System.Windows.Forms.RadioButton()
        Me.rbVP = New System.Windows.Forms.RadioButton()
        Me.rb10x = New System.Windows.Forms.RadioButton()
        Me.gbParameters = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.edSubmit = New System.Windows.Forms.TextBox()
        Me.edAward = New System.Windows.Forms.TextBox()
        Me.rbUpgrade = New System.Windows.Forms.RadioButton()
        Me.rbInitial = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.btnSubmit = New System.Windows.Forms.Button()
        Me.btnReverse = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LayoutMain.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.LayoutBarFile.SuspendLayout()
        Me.gbOperations.SuspendLayout()
        Me.gbBarType.SuspendLayout()
        Me.gbParameters.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutMain
        '
        Me.LayoutMain.ColumnCount = 4
        Me.LayoutMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.LayoutMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.LayoutMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.LayoutMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.LayoutMain.Controls.Add(Me.GroupBox1, 0, 1)
        Me.LayoutMain.Controls.Add(Me.gbOperations, 0, 0)
        Me.LayoutMain.Controls.Add(Me.gbBarType, 1, 0)
        Me.LayoutMain.Controls.Add(Me.gbParameters, 2, 0)
        Me.LayoutMain.Controls.Add(Me.TableLayoutPanel1, 3, 0)
        Me.LayoutMain.Controls.Add(Me.dgv, 0, 2)
        Me.LayoutMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutMain.Location = New System.Drawing.Point(0, 0)
        Me.LayoutMain.Name = "LayoutMain"
        Me.LayoutMain.RowCount = 3
        Me.LayoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.LayoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.LayoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.LayoutMain.Size = New System.Drawing.Size(739, 572)
        Me.LayoutMain.TabIndex = 0
        '
        'GroupBox1
        '
        Me.LayoutMain.SetColumnSpan(Me.GroupBox1, 4)
        Me.GroupBox1.Controls.Add(Me.LayoutBarFile)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(3, 182)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(733, 60)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Display Bar File"
        '
        'LayoutBarFile
        '
        Me.LayoutBarFile.AutoSize = True
        Me.LayoutBarFile.ColumnCount = 6
        Me.LayoutBarFile.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.LayoutBarFile.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.LayoutBarFile.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.LayoutBarFile.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.LayoutBarFile.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.LayoutBarFile.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.LayoutBarFile.Controls.Add(Me.rb10X_bar, 0, 0)
        Me.LayoutBarFile.Controls.Add(Me.rbCP_Bar, 1, 0)
        Me.LayoutBarFile.Controls.Add(Me.rbCW_Bar, 2, 0)
        Me.LayoutBarFile.Controls.Add(Me.rbM_Bar, 3, 0)
        Me.LayoutBarFile.Controls.Add(Me.rbPFX_Bar, 4, 0)
        Me.LayoutBarFile.Controls.Add(Me.rbDIG_Bar, 5, 0)
        Me.LayoutBarFile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutBarFile.Location = New System.Drawing.Point(3, 25)
        Me.LayoutBarFile.Name = "LayoutBarFile"
        Me.LayoutBarFile.RowCount = 1
        Me.LayoutBarFile.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.LayoutBarFile.Size = New System.Drawing.Size(727, 32)
        Me.LayoutBarFile.TabIndex = 0
        '
        'rb10X_bar
        '
        Me.rb10X_bar.AutoSize = True
        Me.rb10X_bar.Location = New System.Drawing.Point(3, 3)
        Me.rb10X_bar.Name = "rb10X_bar"
        Me.rb10X_bar.Size = New System.Drawing.Size(85, 25)
        Me.rb10X_bar.TabIndex = 0
        Me.rb10X_bar.Tag = "0"
        Me.rb10X_bar.Text = "10X_Bar"
        Me.rb10X_bar.UseVisualStyleBackColor = True
        '
        'rbCP_Bar
        '
        Me.rbCP_Bar.AutoSize = True
        Me.rbCP_Bar.Location = New System.Drawing.Point(124, 3)
        Me.rbCP_Bar.Name = "rbCP_Bar"
        Me.rbCP_Bar.Size = New System.Drawing.Size(77, 25)
        Me.rbCP_Bar.TabIndex = 1
        Me.rbCP_Bar.Tag = "1"
        Me.rbCP_Bar.Text = "VP_Bar"
        Me.rbCP_Bar.UseVisualStyleBackColor = True
        '
        'rbCW_Bar
        '
        Me.rbCW_Bar.AutoSize = True
        Me.rbCW_Bar.Location = New System.Drawing.Point(245, 3)
        Me.rbCW_Bar.Name = "rbCW_Bar"
        Me.rbCW_Bar.Size = New System.Drawing.Size(83, 25)
        Me.rbCW_Bar.TabIndex = 2
        Me.rbCW_Bar.Tag = "2"
        Me.rbCW_Bar.Text = "CW_Bar"
        Me.rbCW_Bar.UseVisualStyleBackColor = True
        '
        'rbM_Bar
        '
        Me.rbM_Bar.AutoSize = True
        Me.rbM_Bar.Location = New System.Drawing.Point(366, 3)
        Me.rbM_Bar.Name = "rbM_Bar"
        Me.rbM_Bar.Size = New System.Drawing.Size(72, 25)
        Me.rbM_Bar.TabIndex = 3
        Me.rbM_Bar.Tag = "3"
        Me.rbM_Bar.Text = "M_Bar"
        Me.rbM_Bar.UseVisualStyleBackColor = True
        '
        'rbPFX_Bar
        '
        Me.rbPFX_Bar.AutoSize = True
        Me.rbPFX_Bar.Location = New System.Drawing.Point(487, 3)
        Me.rbPFX_Bar.Name = "rbPFX_Bar"
        Me.rbPFX_Bar.Size = New System.Drawing.Size(84, 25)
        Me.rbPFX_Bar.TabIndex = 4
        Me.rbPFX_Bar.Tag = "4"
        Me.rbPFX_Bar.Text = "PFX_Bar"
        Me.rbPFX_Bar.UseVisualStyleBackColor = True
        '
        'rbDIG_Bar
        '
        Me.rbDIG_Bar.AutoSize = True
        Me.rbDIG_Bar.Location = New System.Drawing.Point(608, 3)
        Me.rbDIG_Bar.Name = "rbDIG_Bar"
        Me.rbDIG_Bar.Size = New System.Drawing.Size(84, 25)
        Me.rbDIG_Bar.TabIndex = 5
        Me.rbDIG_Bar.Tag = "5"
        Me.rbDIG_Bar.Text = "DIG_Bar"
        Me.rbDIG_Bar.UseVisualStyleBackColor = True
        '
        'gbOperations
        '
        Me.gbOperations.AutoSize = True
        Me.gbOperations.Controls.Add(Me.lblRecords)
        Me.gbOperations.Controls.Add(Me.Label3)
        Me.gbOperations.Controls.Add(Me.btnAvailable)
        Me.gbOperations.Controls.Add(Me.rbSubmitted)
        Me.gbOperations.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbOperations.Location = New System.Drawing.Point(3, 3)
        Me.gbOperations.Name = "gbOperations"
        Me.gbOperations.Size = New System.Drawing.Size(116, 173)
        Me.gbOperations.TabIndex = 1
        Me.gbOperations.TabStop = False
        Me.gbOperations.Text = "Operations"
        '
        'lblRecords
        '
        Me.lblRecords.AutoSize = True
        Me.lblRecords.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecords.Location = New System.Drawing.Point(10, 127)
        Me.lblRecords.Name = "lblRecords"
        Me.lblRecords.Size = New System.Drawing.Size(19, 21)
        Me.lblRecords.TabIndex = 3
        Me.lblRecords.Text = "0"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 102)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 21)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Records"
        '
        'btnAvailable
        '
        Me.btnAvailable.AutoSize = True
        Me.btnAvailable.Location = New System.Drawing.Point(10, 69)
        Me.btnAvailable.Name = "btnAvailable"
        Me.btnAvailable.Size = New System.Drawing.Size(91, 25)
        Me.btnAvailable.TabIndex = 1
        Me.btnAvailable.Tag = "1"
        Me.btnAvailable.Text = "Available"
        Me.btnAvailable.UseVisualStyleBackColor = True
        '
        'rbSubmitted
        '
        Me.rbSubmitted.AutoSize = True
        Me.rbSubmitted.Checked = True
        Me.rbSubmitted.Location = New System.Drawing.Point(10, 32)
        Me.rbSubmitted.Name = "rbSubmitted"
        Me.rbSubmitted.Size = New System.Drawing.Size(100, 25)
        Me.rbSubmitted.TabIndex = 0
        Me.rbSubmitted.TabStop = True
        Me.rbSubmitted.Tag = "0"
        Me.rbSubmitted.Text = "Submitted"
        Me.rbSubmitted.UseVisualStyleBackColor = True
        '
        'gbBarType
        '
        Me.gbBarType.AutoSize = True
        Me.gbBarType.Controls.Add(Me.rbDigital)
        Me.gbBarType.Controls.Add(Me.rbPrefix)
        Me.gbBarType.Controls.Add(Me.rbMobile)
        Me.gbBarType.Controls.Add(Me.rbCW)
        Me.gbBarType.Controls.Add(Me.rbVP)
        Me.gbBarType.Controls.Add(Me.rb10x)
        Me.gbBarType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbBarType.Location = New System.Drawing.Point(125, 3)
        Me.gbBarType.Name = "gbBarType"
        Me.gbBarType.Size = New System.Drawing.Size(180, 173)
        Me.gbBarType.TabIndex = 2
        Me.gbBarType.TabStop = False
        Me.gbBarType.Text = "Bar Type"
        '
        'rbDigital
        '
        Me.rbDigital.AutoSize = True
        Me.rbDigital.Location = New System.Drawing.Point(98, 109)
        Me.rbDigital.Name = "rbDigital"
        Me.rbDigital.Size = New System.Drawing.Size(73, 25)
        Me.rbDigital.TabIndex = 5
        Me.rbDigital.Tag = "5"
        Me.rbDigital.Text = "Digital"
        Me.rbDigital.UseVisualStyleBackColor = True
        '
        'rbPrefix
        '
        Me.rbPrefix.AutoSize = True
        Me.rbPrefix.Location = New System.Drawing.Point(98, 76)
        Me.rbPrefix.Name = "rbPrefix"
        Me.rbPrefix.Size = New System.Drawing.Size(67, 25)
        Me.rbPrefix.TabIndex = 4
        Me.rbPrefix.Tag = "4"
        Me.rbPrefix.Text = "Prefix"
        Me.rbPrefix.UseVisualStyleBackColor = True
        '
        'rbMobile
        '
        Me.rbMobile.AutoSize = True
        Me.rbMobile.Location = New System.Drawing.Point(98, 38)
        Me.rbMobile.Name = "rbMobile"
        Me.rbMobile.Size = New System.Drawing.Size(76, 25)
        Me.rbMobile.TabIndex = 3
        Me.rbMobile.Tag = "3"
        Me.rbMobile.Text = "Mobile"
        Me.rbMobile.UseVisualStyleBackColor = True
        '
        'rbCW
        '
        Me.rbCW.AutoSize = True
        Me.rbCW.Location = New System.Drawing.Point(23, 111)
        Me.rbCW.Name = "rbCW"
        Me.rbCW.Size = New System.Drawing.Size(53, 25)
        Me.rbCW.TabIndex = 2
        Me.rbCW.Tag = "2"
        Me.rbCW.Text = "CW"
        Me.rbCW.UseVisualStyleBackColor = True
        '
        'rbVP
        '
        Me.rbVP.AutoSize = True
        Me.rbVP.Location = New System.Drawing.Point(22, 74)
        Me.rbVP.Name = "rbVP"
        Me.rbVP.Size = New System.Drawing.Size(47, 25)
        Me.rbVP.TabIndex = 1
        Me.rbVP.Tag = "1"
        Me.rbVP.Text = "VP"
        Me.rbVP.UseVisualStyleBackColor = True
        '
        'rb10x
        '
        Me.rb10x.AutoSize = True
        Me.rb10x.Checked = True
        Me.rb10x.Location = New System.Drawing.Point(20, 38)
        Me.rb10x.Name = "rb10x"
        Me.rb10x.Size = New System.Drawing.Size(55, 25)
        Me.rb10x.TabIndex = 0
        Me.rb10x.TabStop = True
        Me.rb10x.Tag = "0"
        Me.rb10x.Text = "10X"
        Me.rb10x.UseVisualStyleBackColor = True
        '
        'gbParameters
        '
        Me.gbParameters.Controls.Add(Me.Label2)
        Me.gbParameters.Controls.Add(Me.Label1)
        Me.gbParameters.Controls.Add(Me.edSubmit)
        Me.gbParameters.Controls.Add(Me.edAward)
        Me.gbParameters.Controls.Add(Me.rbUpgrade)
        Me.gbParameters.Controls.Add(Me.rbInitial)
        Me.gbParameters.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbParameters.Location = New System.Drawing.Point(311, 3)
        Me.gbParameters.Name = "gbParameters"
        Me.gbParameters.Size = New System.Drawing.Size(318, 173)
        Me.gbParameters.TabIndex = 3
        Me.gbParameters.TabStop = False
        Me.gbParameters.Text = "Submission Parameters"
        Me.gbParameters.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(148, 95)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(138, 21)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Number to submit"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 95)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 21)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Award Level"
        '
        'edSubmit
        '
        Me.edSubmit.Location = New System.Drawing.Point(146, 119)
        Me.edSubmit.Name = "edSubmit"
        Me.edSubmit.Size = New System.Drawing.Size(120, 29)
        Me.edSubmit.TabIndex = 3
        Me.edSubmit.Text = "100"
        '
        'edAward
        '
        Me.edAward.Location = New System.Drawing.Point(6, 119)
        Me.edAward.Name = "edAward"
        Me.edAward.Size = New System.Drawing.Size(118, 29)
        Me.edAward.TabIndex = 2
        Me.edAward.Text = "100"
        '
        'rbUpgrade
        '
        Me.rbUpgrade.AutoSize = True
        Me.rbUpgrade.Location = New System.Drawing.Point(6, 68)
        Me.rbUpgrade.Name = "rbUpgrade"
        Me.rbUpgrade.Size = New System.Drawing.Size(88, 25)
        Me.rbUpgrade.TabIndex = 1
        Me.rbUpgrade.Text = "Upgrade"
        Me.rbUpgrade.UseVisualStyleBackColor = True
        '
        'rbInitial
        '
        Me.rbInitial.AutoSize = True
        Me.rbInitial.Checked = True
        Me.rbInitial.Location = New System.Drawing.Point(6, 30)
        Me.rbInitial.Name = "rbInitial"
        Me.rbInitial.Size = New System.Drawing.Size(107, 25)
        Me.rbInitial.TabIndex = 0
        Me.rbInitial.TabStop = True
        Me.rbInitial.Text = "Initial (100)"
        Me.rbInitial.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnHelp, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnSubmit, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnReverse, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCancel, 0, 3)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(635, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(101, 173)
        Me.TableLayoutPanel1.TabIndex = 4
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnHelp.AutoSize = True
        Me.btnHelp.Location = New System.Drawing.Point(3, 6)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(95, 31)
        Me.btnHelp.TabIndex = 0
        Me.btnHelp.Text = "Help"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'btnSubmit
        '
        Me.btnSubmit.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSubmit.AutoSize = True
        Me.btnSubmit.Location = New System.Drawing.Point(3, 49)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(95, 31)
        Me.btnSubmit.TabIndex = 1
        Me.btnSubmit.Text = "Submit"
        Me.btnSubmit.UseVisualStyleBackColor = True
        '
        'btnReverse
        '
        Me.btnReverse.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnReverse.AutoSize = True
        Me.btnReverse.Location = New System.Drawing.Point(3, 92)
        Me.btnReverse.Name = "btnReverse"
        Me.btnReverse.Size = New System.Drawing.Size(95, 31)
        Me.btnReverse.TabIndex = 2
        Me.btnReverse.Text = "Reverse"
        Me.btnReverse.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnCancel.AutoSize = True
        Me.btnCancel.Location = New System.Drawing.Point(3, 135)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(95, 31)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'dgv
        '
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.LayoutMain.SetColumnSpan(Me.dgv, 4)
        Me.dgv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv.Location = New System.Drawing.Point(3, 248)
        Me.dgv.Name = "dgv"
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(733, 321)
        Me.dgv.TabIndex = 5
        '
        'awd_bar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(739, 572)
        Me.Controls.Add(Me.LayoutMain)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "awd_bar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "awd_bar"
        Me.LayoutMain.ResumeLayout(False)
        Me.LayoutMain.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.LayoutBarFile.ResumeLayout(False)
        Me.LayoutBarFile.PerformLayout()
        Me.gbOperations.ResumeLayout(False)
        Me.gbOperations.PerformLayout()
        Me.gbBarType.ResumeLayout(False)
        Me.gbBarType.PerformLayout()
        Me.gbParameters.ResumeLayout(False)
        Me.gbParameters.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LayoutBarFile As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents rb10X_bar As System.Windows.Forms.RadioButton
    Friend WithEvents rbCP_Bar As System.Windows.Forms.RadioButton
    Friend WithEvents rbCW_Bar As System.Windows.Forms.RadioButton
    Friend WithEvents rbM_Bar As System.Windows.Forms.RadioButton
    Friend WithEvents rbPFX_Bar As System.Windows.Forms.RadioButton
    Friend WithEvents rbDIG_Bar As System.Windows.Forms.RadioButton
    Friend WithEvents gbOperations As System.Windows.Forms.GroupBox
    Friend WithEvents gbBarType As System.Windows.Forms.GroupBox
    Friend WithEvents gbParameters As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents btnSubmit As System.Windows.Forms.Button
    Friend WithEvents btnReverse As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnAvailable As System.Windows.Forms.RadioButton
    Friend WithEvents rbSubmitted As System.Windows.Forms.RadioButton
    Friend WithEvents rbDigital As System.Windows.Forms.RadioButton
    Friend WithEvents rbPrefix As System.Windows.Forms.RadioButton
    Friend WithEvents rbMobile As System.Windows.Forms.RadioButton
    Friend WithEvents rbCW As System.Windows.Forms.RadioButton
    Friend WithEvents rbVP As System.Windows.Forms.RadioButton
    Friend WithEvents rb10x As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents edSubmit As System.Windows.Forms.TextBox
    Friend WithEvents edAward As System.Windows.Forms.TextBox
    Friend WithEvents rbUpgrade As System.Windows.Forms.RadioButton
    Friend WithEvents rbInitial As System.Windows.Forms.RadioButton
    Friend WithEvents lblRecords As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
