<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class awd_dx
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.layoutMain = New System.Windows.Forms.TableLayoutPanel()
        Me.layoutButtons = New System.Windows.Forms.TableLayoutPanel()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.btnSubmit = New System.Windows.Forms.Button()
        Me.btnReverse = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.gbStatus = New System.Windows.Forms.GroupBox()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.rbBarFile = New System.Windows.Forms.RadioButton()
        Me.rbNeeded = New System.Windows.Forms.RadioButton()
        Me.rbNotSubmitted = New System.Windows.Forms.RadioButton()
        Me.rbSubmitted = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblRecords = New System.Windows.Forms.Label()
        Me.gbSubmission = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.edSubmit = New System.Windows.Forms.TextBox()
        Me.edAward = New System.Windows.Forms.TextBox()
        Me.rbUpgrade = New System.Windows.Forms.RadioButton()
        Me.rbInitial = New System.Windows.Forms.RadioButton()
        Me.layoutGrids = New System.Windows.Forms.TableLayoutPanel()
        Me.txtView = New System.Windows.Forms.DataGridView()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.layoutMain.SuspendLayout()
        Me.layoutButtons.SuspendLayout()
        Me.gbStatus.SuspendLayout()
        Me.gbSubmission.SuspendLayout()
        Me.layoutGrids.SuspendLayout()
        CType(Me.txtView, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.layoutMain.Controls.Add(Me.gbStatus, 0, 0)
        Me.layoutMain.Controls.Add(Me.Label1, 0, 1)
        Me.layoutMain.Controls.Add(Me.lblRecords, 1, 1)
        Me.layoutMain.Controls.Add(Me.gbSubmission, 1, 0)
        Me.layoutMain.Controls.Add(Me.layoutGrids, 0, 2)
        Me.layoutMain.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.layoutMain.Location = New System.Drawing.Point(0, 0)
        Me.layoutMain.Name = "layoutMain"
        Me.layoutMain.RowCount = 3
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.layoutMain.Size = New System.Drawing.Size(624, 511)
        Me.layoutMain.TabIndex = 0
        '
        'layoutButtons
        '
        Me.layoutButtons.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.layoutButtons.AutoSize = True
        Me.layoutButtons.ColumnCount = 1
        Me.layoutButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.layoutButtons.Controls.Add(Me.btnHelp, 0, 0)
        Me.layoutButtons.Controls.Add(Me.btnSubmit, 0, 1)
        Me.layoutButtons.Controls.Add(Me.btnReverse, 0, 2)
        Me.layoutButtons.Controls.Add(Me.btnClose, 0, 3)
        Me.layoutButtons.Location = New System.Drawing.Point(540, 3)
        Me.layoutButtons.Name = "layoutButtons"
        Me.layoutButtons.RowCount = 4
        Me.layoutButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.layoutButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.layoutButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.layoutButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.layoutButtons.Size = New System.Drawing.Size(81, 162)
        Me.layoutButtons.TabIndex = 0
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnHelp.AutoSize = True
        Me.btnHelp.Location = New System.Drawing.Point(3, 4)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(75, 31)
        Me.btnHelp.TabIndex = 0
        Me.btnHelp.Text = "Help"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'btnSubmit
        '
        Me.btnSubmit.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSubmit.AutoSize = True
        Me.btnSubmit.Location = New System.Drawing.Point(3, 44)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(75, 31)
        Me.btnSubmit.TabIndex = 1
        Me.btnSubmit.Text = "Submit"
        Me.btnSubmit.UseVisualStyleBackColor = True
        '
        'btnReverse
        '
        Me.btnReverse.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnReverse.AutoSize = True
        Me.btnReverse.Location = New System.Drawing.Point(3, 84)
        Me.btnReverse.Name = "btnReverse"
        Me.btnReverse.Size = New System.Drawing.Size(75, 31)
        Me.btnReverse.TabIndex = 2
        Me.btnReverse.Text = "Reverse"
        Me.btnReverse.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnClose.AutoSize = True
        Me.btnClose.Location = New System.Drawing.Point(3, 125)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 31)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'gbStatus
        '
        Me.gbStatus.Controls.Add(Me.btnPrint)
        Me.gbStatus.Controls.Add(Me.rbBarFile)
        Me.gbStatus.Controls.Add(Me.rbNeeded)
        Me.gbStatus.Controls.Add(Me.rbNotSubmitted)
        Me.gbStatus.Controls.Add(Me.rbSubmitted)
        Me.gbStatus.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbStatus.Location = New System.Drawing.Point(3, 3)
        Me.gbStatus.Name = "gbStatus"
        Me.gbStatus.Size = New System.Drawing.Size(206, 162)
        Me.gbStatus.TabIndex = 1
        Me.gbStatus.TabStop = False
        Me.gbStatus.Text = "Status Check"
        '
        'btnPrint
        '
        Me.btnPrint.AutoSize = True
        Me.btnPrint.Location = New System.Drawing.Point(125, 130)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 31)
        Me.btnPrint.TabIndex = 4
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'rbBarFile
        '
        Me.rbBarFile.AutoSize = True
        Me.rbBarFile.Location = New System.Drawing.Point(13, 127)
        Me.rbBarFile.Name = "rbBarFile"
        Me.rbBarFile.Size = New System.Drawing.Size(79, 25)
        Me.rbBarFile.TabIndex = 3
        Me.rbBarFile.TabStop = True
        Me.rbBarFile.Tag = "3"
        Me.rbBarFile.Text = "Bar File"
        Me.rbBarFile.UseVisualStyleBackColor = True
        '
        'rbNeeded
        '
        Me.rbNeeded.AutoSize = True
        Me.rbNeeded.Location = New System.Drawing.Point(13, 94)
        Me.rbNeeded.Name = "rbNeeded"
        Me.rbNeeded.Size = New System.Drawing.Size(106, 25)
        Me.rbNeeded.TabIndex = 2
        Me.rbNeeded.TabStop = True
        Me.rbNeeded.Tag = "2"
        Me.rbNeeded.Text = "DX Needed"
        Me.rbNeeded.UseVisualStyleBackColor = True
        '
        'rbNotSubmitted
        '
        Me.rbNotSubmitted.AutoSize = True
        Me.rbNotSubmitted.Location = New System.Drawing.Point(13, 61)
        Me.rbNotSubmitted.Name = "rbNotSubmitted"
        Me.rbNotSubmitted.Size = New System.Drawing.Size(154, 25)
        Me.rbNotSubmitted.TabIndex = 1
        Me.rbNotSubmitted.TabStop = True
        Me.rbNotSubmitted.Tag = "1"
        Me.rbNotSubmitted.Text = "DX Not Submitted"
        Me.rbNotSubmitted.UseVisualStyleBackColor = True
        '
        'rbSubmitted
        '
        Me.rbSubmitted.AutoSize = True
        Me.rbSubmitted.Location = New System.Drawing.Point(13, 28)
        Me.rbSubmitted.Name = "rbSubmitted"
        Me.rbSubmitted.Size = New System.Drawing.Size(124, 25)
        Me.rbSubmitted.TabIndex = 0
        Me.rbSubmitted.TabStop = True
        Me.rbSubmitted.Tag = "0"
        Me.rbSubmitted.Text = "DX Submitted"
        Me.rbSubmitted.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(85, 171)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(124, 21)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Total Records:  "
        '
        'lblRecords
        '
        Me.lblRecords.AutoSize = True
        Me.lblRecords.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecords.Location = New System.Drawing.Point(215, 171)
        Me.lblRecords.Margin = New System.Windows.Forms.Padding(3)
        Me.lblRecords.Name = "lblRecords"
        Me.lblRecords.Size = New System.Drawing.Size(19, 21)
        Me.lblRecords.TabIndex = 3
        Me.lblRecords.Text = "0"
        '
        'gbSubmission
        '
        Me.gbSubmission.Controls.Add(Me.Label3)
        Me.gbSubmission.Controls.Add(Me.Label2)
        Me.gbSubmission.Controls.Add(Me.edSubmit)
        Me.gbSubmission.Controls.Add(Me.edAward)
        Me.gbSubmission.Controls.Add(Me.rbUpgrade)
        Me.gbSubmission.Controls.Add(Me.rbInitial)
        Me.gbSubmission.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbSubmission.Location = New System.Drawing.Point(215, 3)
        Me.gbSubmission.Name = "gbSubmission"
        Me.gbSubmission.Size = New System.Drawing.Size(319, 162)
        Me.gbSubmission.TabIndex = 4
        Me.gbSubmission.TabStop = False
        Me.gbSubmission.Text = "Submission Parameters"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(160, 109)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(138, 21)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Number to submit"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(19, 109)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 21)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Award Level"
        '
        'edSubmit
        '
        Me.edSubmit.Location = New System.Drawing.Point(164, 133)
        Me.edSubmit.Name = "edSubmit"
        Me.edSubmit.Size = New System.Drawing.Size(100, 29)
        Me.edSubmit.TabIndex = 3
        Me.edSubmit.Text = "25"
        '
        'edAward
        '
        Me.edAward.Location = New System.Drawing.Point(12, 132)
        Me.edAward.Name = "edAward"
        Me.edAward.Size = New System.Drawing.Size(100, 29)
        Me.edAward.TabIndex = 2
        Me.edAward.Text = "25"
        '
        'rbUpgrade
        '
        Me.rbUpgrade.AutoSize = True
        Me.rbUpgrade.Location = New System.Drawing.Point(21, 67)
        Me.rbUpgrade.Name = "rbUpgrade"
        Me.rbUpgrade.Size = New System.Drawing.Size(212, 25)
        Me.rbUpgrade.TabIndex = 1
        Me.rbUpgrade.TabStop = True
        Me.rbUpgrade.Text = "Upgrade (Increment of 10)"
        Me.rbUpgrade.UseVisualStyleBackColor = True
        '
        'rbInitial
        '
        Me.rbInitial.AutoSize = True
        Me.rbInitial.Location = New System.Drawing.Point(23, 37)
        Me.rbInitial.Name = "rbInitial"
        Me.rbInitial.Size = New System.Drawing.Size(98, 25)
        Me.rbInitial.TabIndex = 0
        Me.rbInitial.TabStop = True
        Me.rbInitial.Text = "Initial (25)"
        Me.rbInitial.UseVisualStyleBackColor = True
        '
        'layoutGrids
        '
        Me.layoutGrids.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.layoutGrids.ColumnCount = 2
        Me.layoutMain.SetColumnSpan(Me.layoutGrids, 3)
        Me.layoutGrids.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutGrids.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutGrids.Controls.Add(Me.txtView, 1, 0)
        Me.layoutGrids.Controls.Add(Me.dgv, 0, 0)
        Me.layoutGrids.Location = New System.Drawing.Point(3, 198)
        Me.layoutGrids.Name = "layoutGrids"
        Me.layoutGrids.RowCount = 1
        Me.layoutGrids.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.layoutGrids.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 310.0!))
        Me.layoutGrids.Size = New System.Drawing.Size(618, 310)
        Me.layoutGrids.TabIndex = 5
        '
        'txtView
        '
        Me.txtView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtView.AllowUserToAddRows = False
        Me.txtView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.txtView.Location = New System.Drawing.Point(389, 3)
        Me.txtView.Name = "txtView"
        Me.txtView.RowHeadersVisible = False
        Me.txtView.Size = New System.Drawing.Size(226, 304)
        Me.txtView.TabIndex = 1
        Me.txtView.Visible = False
        '
        'dgv
        '
        Me.dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Location = New System.Drawing.Point(3, 3)
        Me.dgv.Name = "dgv"
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(380, 304)
        Me.dgv.TabIndex = 0
        Me.dgv.Visible = False
        '
        'awd_dx
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 511)
        Me.Controls.Add(Me.layoutMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "awd_dx"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "DX Country Award Status"
        Me.layoutMain.ResumeLayout(False)
        Me.layoutMain.PerformLayout()
        Me.layoutButtons.ResumeLayout(False)
        Me.layoutButtons.PerformLayout()
        Me.gbStatus.ResumeLayout(False)
        Me.gbStatus.PerformLayout()
        Me.gbSubmission.ResumeLayout(False)
        Me.gbSubmission.PerformLayout()
        Me.layoutGrids.ResumeLayout(False)
        CType(Me.txtView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents layoutMain As Windows.Forms.TableLayoutPanel
    Friend WithEvents layoutButtons As Windows.Forms.TableLayoutPanel
    Friend WithEvents btnHelp As Windows.Forms.Button
    Friend WithEvents btnSubmit As Windows.Forms.Button
    Friend WithEvents btnReverse As Windows.Forms.Button
    Friend WithEvents btnClose As Windows.Forms.Button
    Friend WithEvents gbStatus As Windows.Forms.GroupBox
    Friend WithEvents btnPrint As Windows.Forms.Button
    Friend WithEvents rbBarFile As Windows.Forms.RadioButton
    Friend WithEvents rbNeeded As Windows.Forms.RadioButton
    Friend WithEvents rbNotSubmitted As Windows.Forms.RadioButton
    Friend WithEvents rbSubmitted As Windows.Forms.RadioButton
    Friend WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents lblRecords As Windows.Forms.Label
    Friend WithEvents gbSubmission As Windows.Forms.GroupBox
    Friend WithEvents Label3 As Windows.Forms.Label
    Friend WithEvents Label2 As Windows.Forms.Label
    Friend WithEvents edSubmit As Windows.Forms.TextBox
    Friend WithEvents edAward As Windows.Forms.TextBox
    Friend WithEvents rbUpgrade As Windows.Forms.RadioButton
    Friend WithEvents rbInitial As Windows.Forms.RadioButton
    Friend WithEvents layoutGrids As Windows.Forms.TableLayoutPanel
    Friend WithEvents dgv As Windows.Forms.DataGridView
    Friend WithEvents txtView As Windows.Forms.DataGridView
End Class
