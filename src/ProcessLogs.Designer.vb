<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProcessLogs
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFolderName = New System.Windows.Forms.TextBox()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.cbProcessFlag = New System.Windows.Forms.CheckBox()
        Me.cbExport = New System.Windows.Forms.CheckBox()
        Me.cbSupress = New System.Windows.Forms.CheckBox()
        Me.gbEntryType = New System.Windows.Forms.GroupBox()
        Me.rbClub = New System.Windows.Forms.RadioButton()
        Me.rbQRP = New System.Windows.Forms.RadioButton()
        Me.rbMobile = New System.Windows.Forms.RadioButton()
        Me.rbHighPower = New System.Windows.Forms.RadioButton()
        Me.rbLowPower = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ClubOperators = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CallArea = New System.Windows.Forms.TextBox()
        Me.Chapter = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.gbEntryType.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(216, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Folder to save Processed Files"
        '
        'txtFolderName
        '
        Me.txtFolderName.Location = New System.Drawing.Point(10, 40)
        Me.txtFolderName.Name = "txtFolderName"
        Me.txtFolderName.Size = New System.Drawing.Size(417, 29)
        Me.txtFolderName.TabIndex = 1
        '
        'btnBrowse
        '
        Me.btnBrowse.AutoSize = True
        Me.btnBrowse.Location = New System.Drawing.Point(433, 40)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(75, 31)
        Me.btnBrowse.TabIndex = 2
        Me.btnBrowse.Text = "Browse"
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'cbProcessFlag
        '
        Me.cbProcessFlag.AutoSize = True
        Me.cbProcessFlag.Location = New System.Drawing.Point(370, 87)
        Me.cbProcessFlag.Name = "cbProcessFlag"
        Me.cbProcessFlag.Size = New System.Drawing.Size(138, 25)
        Me.cbProcessFlag.TabIndex = 3
        Me.cbProcessFlag.Text = "Archive Contest"
        Me.cbProcessFlag.UseVisualStyleBackColor = True
        '
        'cbExport
        '
        Me.cbExport.AutoSize = True
        Me.cbExport.Location = New System.Drawing.Point(10, 87)
        Me.cbExport.Name = "cbExport"
        Me.cbExport.Size = New System.Drawing.Size(187, 25)
        Me.cbExport.TabIndex = 4
        Me.cbExport.Text = "Create ADIF Export File"
        Me.cbExport.UseVisualStyleBackColor = True
        '
        'cbSupress
        '
        Me.cbSupress.AutoSize = True
        Me.cbSupress.Checked = True
        Me.cbSupress.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbSupress.Location = New System.Drawing.Point(213, 87)
        Me.cbSupress.Name = "cbSupress"
        Me.cbSupress.Size = New System.Drawing.Size(157, 25)
        Me.cbSupress.TabIndex = 5
        Me.cbSupress.Text = "Supress non-1010"
        Me.cbSupress.UseVisualStyleBackColor = True
        '
        'gbEntryType
        '
        Me.gbEntryType.Controls.Add(Me.rbClub)
        Me.gbEntryType.Controls.Add(Me.rbQRP)
        Me.gbEntryType.Controls.Add(Me.rbMobile)
        Me.gbEntryType.Controls.Add(Me.rbHighPower)
        Me.gbEntryType.Controls.Add(Me.rbLowPower)
        Me.gbEntryType.Location = New System.Drawing.Point(10, 121)
        Me.gbEntryType.Name = "gbEntryType"
        Me.gbEntryType.Size = New System.Drawing.Size(498, 81)
        Me.gbEntryType.TabIndex = 6
        Me.gbEntryType.TabStop = False
        Me.gbEntryType.Text = "Entry Type"
        '
        'rbClub
        '
        Me.rbClub.AutoSize = True
        Me.rbClub.Location = New System.Drawing.Point(417, 34)
        Me.rbClub.Name = "rbClub"
        Me.rbClub.Size = New System.Drawing.Size(60, 25)
        Me.rbClub.TabIndex = 4
        Me.rbClub.Tag = "4"
        Me.rbClub.Text = "Club"
        Me.rbClub.UseVisualStyleBackColor = True
        '
        'rbQRP
        '
        Me.rbQRP.AutoSize = True
        Me.rbQRP.Location = New System.Drawing.Point(344, 34)
        Me.rbQRP.Name = "rbQRP"
        Me.rbQRP.Size = New System.Drawing.Size(59, 25)
        Me.rbQRP.TabIndex = 3
        Me.rbQRP.Tag = "3"
        Me.rbQRP.Text = "QRP"
        Me.rbQRP.UseVisualStyleBackColor = True
        '
        'rbMobile
        '
        Me.rbMobile.AutoSize = True
        Me.rbMobile.Location = New System.Drawing.Point(254, 34)
        Me.rbMobile.Name = "rbMobile"
        Me.rbMobile.Size = New System.Drawing.Size(76, 25)
        Me.rbMobile.TabIndex = 2
        Me.rbMobile.Tag = "2"
        Me.rbMobile.Text = "Mobile"
        Me.rbMobile.UseVisualStyleBackColor = True
        '
        'rbHighPower
        '
        Me.rbHighPower.AutoSize = True
        Me.rbHighPower.Location = New System.Drawing.Point(132, 34)
        Me.rbHighPower.Name = "rbHighPower"
        Me.rbHighPower.Size = New System.Drawing.Size(108, 25)
        Me.rbHighPower.TabIndex = 1
        Me.rbHighPower.Tag = "1"
        Me.rbHighPower.Text = "High Power"
        Me.rbHighPower.UseVisualStyleBackColor = True
        '
        'rbLowPower
        '
        Me.rbLowPower.AutoSize = True
        Me.rbLowPower.Checked = True
        Me.rbLowPower.Location = New System.Drawing.Point(14, 34)
        Me.rbLowPower.Name = "rbLowPower"
        Me.rbLowPower.Size = New System.Drawing.Size(104, 25)
        Me.rbLowPower.TabIndex = 0
        Me.rbLowPower.TabStop = True
        Me.rbLowPower.Tag = "0"
        Me.rbLowPower.Text = "Low Power"
        Me.rbLowPower.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 272)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 21)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Call Area"
        '
        'ClubOperators
        '
        Me.ClubOperators.Location = New System.Drawing.Point(12, 232)
        Me.ClubOperators.Name = "ClubOperators"
        Me.ClubOperators.Size = New System.Drawing.Size(496, 29)
        Me.ClubOperators.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 205)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(116, 21)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Club Operators"
        '
        'CallArea
        '
        Me.CallArea.Location = New System.Drawing.Point(12, 299)
        Me.CallArea.Name = "CallArea"
        Me.CallArea.Size = New System.Drawing.Size(120, 29)
        Me.CallArea.TabIndex = 8
        '
        'Chapter
        '
        Me.Chapter.Location = New System.Drawing.Point(158, 299)
        Me.Chapter.Name = "Chapter"
        Me.Chapter.Size = New System.Drawing.Size(350, 29)
        Me.Chapter.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(158, 272)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(151, 21)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Chapter Assignment"
        '
        'btnOK
        '
        Me.btnOK.AutoSize = True
        Me.btnOK.Location = New System.Drawing.Point(352, 334)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 31)
        Me.btnOK.TabIndex = 12
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.AutoSize = True
        Me.btnCancel.Location = New System.Drawing.Point(433, 334)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 31)
        Me.btnCancel.TabIndex = 13
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'ProcessLogs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(534, 371)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Chapter)
        Me.Controls.Add(Me.CallArea)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.gbEntryType)
        Me.Controls.Add(Me.ClubOperators)
        Me.Controls.Add(Me.cbSupress)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cbExport)
        Me.Controls.Add(Me.cbProcessFlag)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.txtFolderName)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.Name = "ProcessLogs"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ProcessLogs"
        Me.gbEntryType.ResumeLayout(False)
        Me.gbEntryType.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents txtFolderName As TextBox
    Friend WithEvents btnBrowse As Button
    Friend WithEvents cbProcessFlag As CheckBox
    Friend WithEvents cbExport As CheckBox
    Friend WithEvents cbSupress As CheckBox
    Friend WithEvents gbEntryType As GroupBox
    Friend WithEvents rbClub As RadioButton
    Friend WithEvents rbQRP As RadioButton
    Friend WithEvents rbMobile As RadioButton
    Friend WithEvents rbHighPower As RadioButton
    Friend WithEvents rbLowPower As RadioButton
    Friend WithEvents Label3 As Label
    Friend WithEvents ClubOperators As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents CallArea As TextBox
    Friend WithEvents Chapter As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents btnOK As Button
    Friend WithEvents btnCancel As Button
End Class
