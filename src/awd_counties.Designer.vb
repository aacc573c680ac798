Imports System.Windows.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class awd_counties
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
        Me.layoutMain = New System.Windows.Forms.TableLayoutPanel()
        Me.layOutButtons = New System.Windows.Forms.TableLayoutPanel()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.btnSubmit = New System.Windows.Forms.Button()
        Me.btnRevert = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.gbOperation = New System.Windows.Forms.GroupBox()
        Me.rbNeeded = New System.Windows.Forms.RadioButton()
        Me.rbNotSubmitted = New System.Windows.Forms.RadioButton()
        Me.rbSubmitted = New System.Windows.Forms.RadioButton()
        Me.layoutListingType = New System.Windows.Forms.GroupBox()
        Me.cboState = New System.Windows.Forms.ComboBox()
        Me.rbState = New System.Windows.Forms.RadioButton()
        Me.rbAll = New System.Windows.Forms.RadioButton()
        Me.gbParameters = New System.Windows.Forms.GroupBox()
        Me.layoutSubmission = New System.Windows.Forms.TableLayoutPanel()
        Me.rbInitial = New System.Windows.Forms.RadioButton()
        Me.rbUpgrade = New System.Windows.Forms.RadioButton()
        Me.edAward = New System.Windows.Forms.TextBox()
        Me.edSubmit = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.lblRecords = New System.Windows.Forms.Label()
        Me.btnCOBAR = New System.Windows.Forms.Button()
        Me.layoutMain.SuspendLayout()
        Me.layOutButtons.SuspendLayout()
        Me.gbOperation.SuspendLayout()
        Me.layoutListingType.SuspendLayout()
        Me.gbParameters.SuspendLayout()
        Me.layoutSubmission.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'layoutMain
        '
        Me.layoutMain.ColumnCount = 4
        Me.layoutMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.layoutMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutMain.Controls.Add(Me.layOutButtons, 3, 0)
        Me.layoutMain.Controls.Add(Me.gbOperation, 0, 0)
        Me.layoutMain.Controls.Add(Me.layoutListingType, 1, 0)
        Me.layoutMain.Controls.Add(Me.gbParameters, 2, 0)
        Me.layoutMain.Controls.Add(Me.dgv, 0, 2)
        Me.layoutMain.Controls.Add(Me.lblRecords, 0, 1)
        Me.layoutMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutMain.Location = New System.Drawing.Point(0, 0)
        Me.layoutMain.Name = "layoutMain"
        Me.layoutMain.RowCount = 3
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.layoutMain.Size = New System.Drawing.Size(684, 461)
        Me.layoutMain.TabIndex = 0
        '
        'layOutButtons
        '
        Me.layOutButtons.AutoSize = True
        Me.layOutButtons.ColumnCount = 1
        Me.layOutButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.layOutButtons.Controls.Add(Me.btnHelp, 0, 0)
        Me.layOutButtons.Controls.Add(Me.btnSubmit, 0, 1)
        Me.layOutButtons.Controls.Add(Me.btnRevert, 0, 2)
        Me.layOutButtons.Controls.Add(Me.btnClose, 0, 4)
        Me.layOutButtons.Controls.Add(Me.btnCOBAR, 0, 3)
        Me.layOutButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layOutButtons.Location = New System.Drawing.Point(590, 3)
        Me.layOutButtons.Name = "layOutButtons"
        Me.layOutButtons.Padding = New System.Windows.Forms.Padding(5)
        Me.layOutButtons.RowCount = 5
        Me.layOutButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.layOutButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.layOutButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.layOutButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.layOutButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.layOutButtons.Size = New System.Drawing.Size(91, 195)
        Me.layOutButtons.TabIndex = 0
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnHelp.AutoSize = True
        Me.btnHelp.Location = New System.Drawing.Point(8, 8)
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
        Me.btnSubmit.Enabled = False
        Me.btnSubmit.Location = New System.Drawing.Point(8, 45)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(75, 31)
        Me.btnSubmit.TabIndex = 1
        Me.btnSubmit.Text = "Submit"
        Me.btnSubmit.UseVisualStyleBackColor = True
        '
        'btnRevert
        '
        Me.btnRevert.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnRevert.AutoSize = True
        Me.btnRevert.Location = New System.Drawing.Point(8, 82)
        Me.btnRevert.Name = "btnRevert"
        Me.btnRevert.Size = New System.Drawing.Size(75, 31)
        Me.btnRevert.TabIndex = 2
        Me.btnRevert.Text = "Reverse"
        Me.btnRevert.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnClose.AutoSize = True
        Me.btnClose.Location = New System.Drawing.Point(8, 156)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 31)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'gbOperation
        '
        Me.gbOperation.AutoSize = True
        Me.gbOperation.Controls.Add(Me.rbNeeded)
        Me.gbOperation.Controls.Add(Me.rbNotSubmitted)
        Me.gbOperation.Controls.Add(Me.rbSubmitted)
        Me.gbOperation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbOperation.Location = New System.Drawing.Point(3, 3)
        Me.gbOperation.Name = "gbOperation"
        Me.gbOperation.Size = New System.Drawing.Size(146, 195)
        Me.gbOperation.TabIndex = 1
        Me.gbOperation.TabStop = False
        Me.gbOperation.Text = "Operation"
        '
        'rbNeeded
        '
        Me.rbNeeded.AutoSize = True
        Me.rbNeeded.Location = New System.Drawing.Point(10, 123)
        Me.rbNeeded.Name = "rbNeeded"
        Me.rbNeeded.Size = New System.Drawing.Size(82, 25)
        Me.rbNeeded.TabIndex = 2
        Me.rbNeeded.TabStop = True
        Me.rbNeeded.Tag = "2"
        Me.rbNeeded.Text = "Needed"
        Me.rbNeeded.UseVisualStyleBackColor = True
        '
        'rbNotSubmitted
        '
        Me.rbNotSubmitted.AutoSize = True
        Me.rbNotSubmitted.Location = New System.Drawing.Point(10, 79)
        Me.rbNotSubmitted.Name = "rbNotSubmitted"
        Me.rbNotSubmitted.Size = New System.Drawing.Size(130, 25)
        Me.rbNotSubmitted.TabIndex = 1
        Me.rbNotSubmitted.TabStop = True
        Me.rbNotSubmitted.Tag = "1"
        Me.rbNotSubmitted.Text = "Not Submitted"
        Me.rbNotSubmitted.UseVisualStyleBackColor = True
        '
        'rbSubmitted
        '
        Me.rbSubmitted.AutoSize = True
        Me.rbSubmitted.Checked = True
        Me.rbSubmitted.Location = New System.Drawing.Point(10, 35)
        Me.rbSubmitted.Name = "rbSubmitted"
        Me.rbSubmitted.Size = New System.Drawing.Size(100, 25)
        Me.rbSubmitted.TabIndex = 0
        Me.rbSubmitted.TabStop = True
        Me.rbSubmitted.Tag = "0"
        Me.rbSubmitted.Text = "Submitted"
        Me.rbSubmitted.UseVisualStyleBackColor = True
        '
        'layoutListingType
        '
        Me.layoutListingType.AutoSize = True
        Me.layoutListingType.Controls.Add(Me.cboState)
        Me.layoutListingType.Controls.Add(Me.rbState)
        Me.layoutListingType.Controls.Add(Me.rbAll)
        Me.layoutListingType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutListingType.Location = New System.Drawing.Point(155, 3)
        Me.layoutListingType.Name = "layoutListingType"
        Me.layoutListingType.Size = New System.Drawing.Size(110, 195)
        Me.layoutListingType.TabIndex = 2
        Me.layoutListingType.TabStop = False
        Me.layoutListingType.Text = "Listing Type"
        '
        'cboState
        '
        Me.cboState.FormattingEnabled = True
        Me.cboState.Location = New System.Drawing.Point(6, 123)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(98, 29)
        Me.cboState.TabIndex = 2
        '
        'rbState
        '
        Me.rbState.AutoSize = True
        Me.rbState.Location = New System.Drawing.Point(9, 79)
        Me.rbState.Name = "rbState"
        Me.rbState.Size = New System.Drawing.Size(83, 25)
        Me.rbState.TabIndex = 1
        Me.rbState.TabStop = True
        Me.rbState.Text = "by State"
        Me.rbState.UseVisualStyleBackColor = True
        '
        'rbAll
        '
        Me.rbAll.AutoSize = True
        Me.rbAll.Checked = True
        Me.rbAll.Location = New System.Drawing.Point(9, 35)
        Me.rbAll.Name = "rbAll"
        Me.rbAll.Size = New System.Drawing.Size(46, 25)
        Me.rbAll.TabIndex = 0
        Me.rbAll.TabStop = True
        Me.rbAll.Tag = "0"
        Me.rbAll.Text = "All"
        Me.rbAll.UseVisualStyleBackColor = True
        '
        'gbParameters
        '
        Me.gbParameters.Controls.Add(Me.layoutSubmission)
        Me.gbParameters.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbParameters.Enabled = False
        Me.gbParameters.Location = New System.Drawing.Point(271, 3)
        Me.gbParameters.Name = "gbParameters"
        Me.gbParameters.Size = New System.Drawing.Size(308, 164)
        Me.gbParameters.TabIndex = 3
        Me.gbParameters.TabStop = False
        Me.gbParameters.Text = "Submission Parameters"
        '
        'layoutSubmission
        '
        Me.layoutSubmission.AutoSize = True
        Me.layoutSubmission.ColumnCount = 2
        Me.layoutSubmission.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.layoutSubmission.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.layoutSubmission.Controls.Add(Me.rbInitial, 0, 0)
        Me.layoutSubmission.Controls.Add(Me.rbUpgrade, 0, 1)
        Me.layoutSubmission.Controls.Add(Me.edAward, 0, 3)
        Me.layoutSubmission.Controls.Add(Me.edSubmit, 1, 3)
        Me.layoutSubmission.Controls.Add(Me.Label1, 0, 2)
        Me.layoutSubmission.Controls.Add(Me.Label2, 1, 2)
        Me.layoutSubmission.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutSubmission.Location = New System.Drawing.Point(3, 25)
        Me.layoutSubmission.Name = "layoutSubmission"
        Me.layoutSubmission.Padding = New System.Windows.Forms.Padding(3)
        Me.layoutSubmission.RowCount = 4
        Me.layoutSubmission.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutSubmission.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutSubmission.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutSubmission.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutSubmission.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutSubmission.Size = New System.Drawing.Size(302, 136)
        Me.layoutSubmission.TabIndex = 0
        '
        'rbInitial
        '
        Me.rbInitial.AutoSize = True
        Me.rbInitial.Checked = True
        Me.rbInitial.Location = New System.Drawing.Point(6, 6)
        Me.rbInitial.Name = "rbInitial"
        Me.rbInitial.Padding = New System.Windows.Forms.Padding(2)
        Me.rbInitial.Size = New System.Drawing.Size(111, 29)
        Me.rbInitial.TabIndex = 0
        Me.rbInitial.TabStop = True
        Me.rbInitial.Text = "Initial (100)"
        Me.rbInitial.UseVisualStyleBackColor = True
        '
        'rbUpgrade
        '
        Me.rbUpgrade.AutoSize = True
        Me.layoutSubmission.SetColumnSpan(Me.rbUpgrade, 2)
        Me.rbUpgrade.Location = New System.Drawing.Point(6, 41)
        Me.rbUpgrade.Name = "rbUpgrade"
        Me.rbUpgrade.Padding = New System.Windows.Forms.Padding(2)
        Me.rbUpgrade.Size = New System.Drawing.Size(225, 29)
        Me.rbUpgrade.TabIndex = 1
        Me.rbUpgrade.TabStop = True
        Me.rbUpgrade.Text = "Upgrade (Increment of 100)"
        Me.rbUpgrade.UseVisualStyleBackColor = True
        '
        'edAward
        '
        Me.edAward.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.edAward.Location = New System.Drawing.Point(6, 101)
        Me.edAward.Name = "edAward"
        Me.edAward.Size = New System.Drawing.Size(100, 29)
        Me.edAward.TabIndex = 2
        Me.edAward.Text = "100"
        '
        'edSubmit
        '
        Me.edSubmit.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.edSubmit.Location = New System.Drawing.Point(154, 101)
        Me.edSubmit.Name = "edSubmit"
        Me.edSubmit.Size = New System.Drawing.Size(100, 29)
        Me.edSubmit.TabIndex = 3
        Me.edSubmit.Text = "100"
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 73)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(2)
        Me.Label1.Size = New System.Drawing.Size(99, 25)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Award Level"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(154, 73)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(2)
        Me.Label2.Size = New System.Drawing.Size(142, 25)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Number to submit"
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.layoutMain.SetColumnSpan(Me.dgv, 4)
        Me.dgv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv.EnableHeadersVisualStyles = False
        Me.dgv.Location = New System.Drawing.Point(3, 225)
        Me.dgv.Name = "dgv"
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(678, 233)
        Me.dgv.TabIndex = 4
        '
        'lblRecords
        '
        Me.lblRecords.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblRecords.AutoSize = True
        Me.layoutMain.SetColumnSpan(Me.lblRecords, 2)
        Me.lblRecords.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecords.Location = New System.Drawing.Point(3, 201)
        Me.lblRecords.Name = "lblRecords"
        Me.lblRecords.Size = New System.Drawing.Size(60, 21)
        Me.lblRecords.TabIndex = 6
        Me.lblRecords.Text = "Label3"
        '
        'btnCOBAR
        '
        Me.btnCOBAR.AutoSize = True
        Me.btnCOBAR.Location = New System.Drawing.Point(8, 119)
        Me.btnCOBAR.Name = "btnCOBAR"
        Me.btnCOBAR.Size = New System.Drawing.Size(75, 31)
        Me.btnCOBAR.TabIndex = 4
        Me.btnCOBAR.Text = "COBAR"
        Me.btnCOBAR.UseVisualStyleBackColor = True
        '
        'awd_counties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 461)
        Me.Controls.Add(Me.layoutMain)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "awd_counties"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "US County Award"
        Me.layoutMain.ResumeLayout(False)
        Me.layoutMain.PerformLayout()
        Me.layOutButtons.ResumeLayout(False)
        Me.layOutButtons.PerformLayout()
        Me.gbOperation.ResumeLayout(False)
        Me.gbOperation.PerformLayout()
        Me.layoutListingType.ResumeLayout(False)
        Me.layoutListingType.PerformLayout()
        Me.gbParameters.ResumeLayout(False)
        Me.gbParameters.PerformLayout()
        Me.layoutSubmission.ResumeLayout(False)
        Me.layoutSubmission.PerformLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents layoutMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents layOutButtons As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents btnSubmit As System.Windows.Forms.Button
    Friend WithEvents btnRevert As Button
    Friend WithEvents btnClose As Button
    Friend WithEvents gbOperation As GroupBox
    Friend WithEvents rbNeeded As RadioButton
    Friend WithEvents rbNotSubmitted As RadioButton
    Friend WithEvents rbSubmitted As RadioButton
    Friend WithEvents layoutListingType As GroupBox
    Friend WithEvents cboState As ComboBox
    Friend WithEvents rbState As RadioButton
    Friend WithEvents rbAll As RadioButton
    Friend WithEvents gbParameters As GroupBox
    Friend WithEvents layoutSubmission As TableLayoutPanel
    Friend WithEvents rbInitial As System.Windows.Forms.RadioButton
    Friend WithEvents rbUpgrade As System.Windows.Forms.RadioButton
    Friend WithEvents edAward As System.Windows.Forms.TextBox
    Friend WithEvents edSubmit As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dgv As DataGridView
    Friend WithEvents lblRecords As Label
    Friend WithEvents btnCOBAR As Button
End Class
