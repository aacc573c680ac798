<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Setupvb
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cbepc070 = New System.Windows.Forms.CheckBox()
        Me.cbExternal = New System.Windows.Forms.CheckBox()
        Me.cbMember = New System.Windows.Forms.CheckBox()
        Me.cbDB95 = New System.Windows.Forms.CheckBox()
        Me.cbPwork = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.log_radio = New System.Windows.Forms.CheckBox()
        Me.log_external = New System.Windows.Forms.CheckBox()
        Me.log_Pwork = New System.Windows.Forms.CheckBox()
        Me.log_cluster = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cbQSLgroup = New System.Windows.Forms.CheckBox()
        Me.cbGridGroup = New System.Windows.Forms.CheckBox()
        Me.cbQSONotes = New System.Windows.Forms.CheckBox()
        Me.cbAwardsGroup = New System.Windows.Forms.CheckBox()
        Me.cbRSTGroup = New System.Windows.Forms.CheckBox()
        Me.cbPrimaryKey = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnBackup = New System.Windows.Forms.Button()
        Me.edFilename = New System.Windows.Forms.TextBox()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbAuto = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.rbformat3 = New System.Windows.Forms.RadioButton()
        Me.rbFormat2 = New System.Windows.Forms.RadioButton()
        Me.rbFormat1 = New System.Windows.Forms.RadioButton()
        Me.rbFormat0 = New System.Windows.Forms.RadioButton()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.btnConfigure = New System.Windows.Forms.Button()
        Me.cbRSTR = New System.Windows.Forms.CheckBox()
        Me.cbRSTS = New System.Windows.Forms.CheckBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.cbHideShortCut = New System.Windows.Forms.CheckBox()
        Me.cbUpdateDB95 = New System.Windows.Forms.CheckBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.rbKM = New System.Windows.Forms.RadioButton()
        Me.rbNM = New System.Windows.Forms.RadioButton()
        Me.rbSM = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.AutoSize = True
        Me.GroupBox1.Controls.Add(Me.cbepc070)
        Me.GroupBox1.Controls.Add(Me.cbExternal)
        Me.GroupBox1.Controls.Add(Me.cbMember)
        Me.GroupBox1.Controls.Add(Me.cbDB95)
        Me.GroupBox1.Controls.Add(Me.cbPwork)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(364, 189)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Callsign Lookups"
        '
        'cbepc070
        '
        Me.cbepc070.AutoSize = True
        Me.cbepc070.Location = New System.Drawing.Point(21, 140)
        Me.cbepc070.Name = "cbepc070"
        Me.cbepc070.Size = New System.Drawing.Size(217, 24)
        Me.cbepc070.TabIndex = 4
        Me.cbepc070.Text = "Auto Lookup EPC and 070"
        Me.cbepc070.UseVisualStyleBackColor = True
        '
        'cbExternal
        '
        Me.cbExternal.AutoSize = True
        Me.cbExternal.Location = New System.Drawing.Point(21, 112)
        Me.cbExternal.Name = "cbExternal"
        Me.cbExternal.Size = New System.Drawing.Size(217, 24)
        Me.cbExternal.TabIndex = 3
        Me.cbExternal.Text = "External Lookup if showing"
        Me.cbExternal.UseVisualStyleBackColor = True
        '
        'cbMember
        '
        Me.cbMember.AutoSize = True
        Me.cbMember.Location = New System.Drawing.Point(21, 84)
        Me.cbMember.Name = "cbMember"
        Me.cbMember.Size = New System.Drawing.Size(209, 24)
        Me.cbMember.TabIndex = 2
        Me.cbMember.Text = "From Members Database"
        Me.cbMember.UseVisualStyleBackColor = True
        '
        'cbDB95
        '
        Me.cbDB95.AutoSize = True
        Me.cbDB95.Location = New System.Drawing.Point(21, 56)
        Me.cbDB95.Name = "cbDB95"
        Me.cbDB95.Size = New System.Drawing.Size(257, 24)
        Me.cbDB95.TabIndex = 1
        Me.cbDB95.Text = "From Contest User Data (DB95)"
        Me.cbDB95.UseVisualStyleBackColor = True
        '
        'cbPwork
        '
        Me.cbPwork.AutoSize = True
        Me.cbPwork.Location = New System.Drawing.Point(21, 28)
        Me.cbPwork.Name = "cbPwork"
        Me.cbPwork.Size = New System.Drawing.Size(198, 24)
        Me.cbPwork.TabIndex = 0
        Me.cbPwork.Text = "From Previously Worked"
        Me.cbPwork.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.AutoSize = True
        Me.GroupBox2.Controls.Add(Me.log_radio)
        Me.GroupBox2.Controls.Add(Me.log_external)
        Me.GroupBox2.Controls.Add(Me.log_Pwork)
        Me.GroupBox2.Controls.Add(Me.log_cluster)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(250, 149)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Log forms to show on startup"
        '
        'log_radio
        '
        Me.log_radio.AutoSize = True
        Me.log_radio.Location = New System.Drawing.Point(16, 100)
        Me.log_radio.Name = "log_radio"
        Me.log_radio.Size = New System.Drawing.Size(142, 24)
        Me.log_radio.TabIndex = 3
        Me.log_radio.Text = "Radio Controller"
        Me.log_radio.UseVisualStyleBackColor = True
        '
        'log_external
        '
        Me.log_external.AutoSize = True
        Me.log_external.Location = New System.Drawing.Point(16, 74)
        Me.log_external.Name = "log_external"
        Me.log_external.Size = New System.Drawing.Size(135, 24)
        Me.log_external.TabIndex = 2
        Me.log_external.Text = "External Looup"
        Me.log_external.UseVisualStyleBackColor = True
        '
        'log_Pwork
        '
        Me.log_Pwork.AutoSize = True
        Me.log_Pwork.Location = New System.Drawing.Point(16, 48)
        Me.log_Pwork.Name = "log_Pwork"
        Me.log_Pwork.Size = New System.Drawing.Size(147, 24)
        Me.log_Pwork.TabIndex = 1
        Me.log_Pwork.Text = "Previous Worked"
        Me.log_Pwork.UseVisualStyleBackColor = True
        '
        'log_cluster
        '
        Me.log_cluster.AutoSize = True
        Me.log_cluster.Location = New System.Drawing.Point(16, 22)
        Me.log_cluster.Name = "log_cluster"
        Me.log_cluster.Size = New System.Drawing.Size(105, 24)
        Me.log_cluster.TabIndex = 0
        Me.log_cluster.Text = "DX Cluster"
        Me.log_cluster.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.AutoSize = True
        Me.GroupBox3.Controls.Add(Me.cbQSLgroup)
        Me.GroupBox3.Controls.Add(Me.cbGridGroup)
        Me.GroupBox3.Controls.Add(Me.cbQSONotes)
        Me.GroupBox3.Controls.Add(Me.cbAwardsGroup)
        Me.GroupBox3.Controls.Add(Me.cbRSTGroup)
        Me.GroupBox3.Controls.Add(Me.cbPrimaryKey)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(3, 198)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(364, 140)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Log Table Columns to Display"
        '
        'cbQSLgroup
        '
        Me.cbQSLgroup.AutoSize = True
        Me.cbQSLgroup.Location = New System.Drawing.Point(154, 91)
        Me.cbQSLgroup.Name = "cbQSLgroup"
        Me.cbQSLgroup.Size = New System.Drawing.Size(109, 24)
        Me.cbQSLgroup.TabIndex = 5
        Me.cbQSLgroup.Text = "QSL Group"
        Me.cbQSLgroup.UseVisualStyleBackColor = True
        '
        'cbGridGroup
        '
        Me.cbGridGroup.AutoSize = True
        Me.cbGridGroup.Location = New System.Drawing.Point(154, 59)
        Me.cbGridGroup.Name = "cbGridGroup"
        Me.cbGridGroup.Size = New System.Drawing.Size(88, 24)
        Me.cbGridGroup.TabIndex = 4
        Me.cbGridGroup.Text = "Grid/City"
        Me.cbGridGroup.UseVisualStyleBackColor = True
        '
        'cbQSONotes
        '
        Me.cbQSONotes.AutoSize = True
        Me.cbQSONotes.Location = New System.Drawing.Point(154, 27)
        Me.cbQSONotes.Name = "cbQSONotes"
        Me.cbQSONotes.Size = New System.Drawing.Size(109, 24)
        Me.cbQSONotes.TabIndex = 3
        Me.cbQSONotes.Text = "QSO Notes"
        Me.cbQSONotes.UseVisualStyleBackColor = True
        '
        'cbAwardsGroup
        '
        Me.cbAwardsGroup.AutoSize = True
        Me.cbAwardsGroup.Location = New System.Drawing.Point(16, 91)
        Me.cbAwardsGroup.Name = "cbAwardsGroup"
        Me.cbAwardsGroup.Size = New System.Drawing.Size(130, 24)
        Me.cbAwardsGroup.TabIndex = 2
        Me.cbAwardsGroup.Text = "Awards Group"
        Me.cbAwardsGroup.UseVisualStyleBackColor = True
        '
        'cbRSTGroup
        '
        Me.cbRSTGroup.AutoSize = True
        Me.cbRSTGroup.Location = New System.Drawing.Point(16, 59)
        Me.cbRSTGroup.Name = "cbRSTGroup"
        Me.cbRSTGroup.Size = New System.Drawing.Size(109, 24)
        Me.cbRSTGroup.TabIndex = 1
        Me.cbRSTGroup.Text = "RST Group"
        Me.cbRSTGroup.UseVisualStyleBackColor = True
        '
        'cbPrimaryKey
        '
        Me.cbPrimaryKey.AutoSize = True
        Me.cbPrimaryKey.Location = New System.Drawing.Point(16, 27)
        Me.cbPrimaryKey.Name = "cbPrimaryKey"
        Me.cbPrimaryKey.Size = New System.Drawing.Size(110, 24)
        Me.cbPrimaryKey.TabIndex = 0
        Me.cbPrimaryKey.Text = "Primary Key"
        Me.cbPrimaryKey.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.AutoSize = True
        Me.GroupBox4.Controls.Add(Me.btnBackup)
        Me.GroupBox4.Controls.Add(Me.edFilename)
        Me.GroupBox4.Controls.Add(Me.btnBrowse)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.cbAuto)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.Location = New System.Drawing.Point(3, 158)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(250, 190)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Data Backup Options"
        '
        'btnBackup
        '
        Me.btnBackup.Location = New System.Drawing.Point(126, 135)
        Me.btnBackup.Name = "btnBackup"
        Me.btnBackup.Size = New System.Drawing.Size(118, 30)
        Me.btnBackup.TabIndex = 4
        Me.btnBackup.Text = "Backup Now"
        Me.btnBackup.UseVisualStyleBackColor = True
        '
        'edFilename
        '
        Me.edFilename.Location = New System.Drawing.Point(18, 103)
        Me.edFilename.Name = "edFilename"
        Me.edFilename.Size = New System.Drawing.Size(178, 26)
        Me.edFilename.TabIndex = 3
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(202, 100)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(42, 29)
        Me.btnBrowse.TabIndex = 2
        Me.btnBrowse.Text = "..."
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 74)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Backup Folder"
        '
        'cbAuto
        '
        Me.cbAuto.AutoSize = True
        Me.cbAuto.Location = New System.Drawing.Point(22, 38)
        Me.cbAuto.Name = "cbAuto"
        Me.cbAuto.Size = New System.Drawing.Size(170, 24)
        Me.cbAuto.TabIndex = 0
        Me.cbAuto.Text = "Auto Backup on exit"
        Me.cbAuto.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.AutoSize = True
        Me.GroupBox5.Controls.Add(Me.rbformat3)
        Me.GroupBox5.Controls.Add(Me.rbFormat2)
        Me.GroupBox5.Controls.Add(Me.rbFormat1)
        Me.GroupBox5.Controls.Add(Me.rbFormat0)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox5.Location = New System.Drawing.Point(3, 344)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(364, 111)
        Me.GroupBox5.TabIndex = 4
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Date/Time Display Fomat"
        '
        'rbformat3
        '
        Me.rbformat3.AutoSize = True
        Me.rbformat3.Location = New System.Drawing.Point(160, 62)
        Me.rbformat3.Name = "rbformat3"
        Me.rbformat3.Size = New System.Drawing.Size(126, 24)
        Me.rbformat3.TabIndex = 3
        Me.rbformat3.TabStop = True
        Me.rbformat3.Text = "RadioButton4"
        Me.rbformat3.UseVisualStyleBackColor = True
        '
        'rbFormat2
        '
        Me.rbFormat2.AutoSize = True
        Me.rbFormat2.Location = New System.Drawing.Point(160, 27)
        Me.rbFormat2.Name = "rbFormat2"
        Me.rbFormat2.Size = New System.Drawing.Size(126, 24)
        Me.rbFormat2.TabIndex = 2
        Me.rbFormat2.TabStop = True
        Me.rbFormat2.Text = "RadioButton3"
        Me.rbFormat2.UseVisualStyleBackColor = True
        '
        'rbFormat1
        '
        Me.rbFormat1.AutoSize = True
        Me.rbFormat1.Location = New System.Drawing.Point(6, 62)
        Me.rbFormat1.Name = "rbFormat1"
        Me.rbFormat1.Size = New System.Drawing.Size(126, 24)
        Me.rbFormat1.TabIndex = 1
        Me.rbFormat1.TabStop = True
        Me.rbFormat1.Text = "RadioButton2"
        Me.rbFormat1.UseVisualStyleBackColor = True
        '
        'rbFormat0
        '
        Me.rbFormat0.AutoSize = True
        Me.rbFormat0.Location = New System.Drawing.Point(6, 27)
        Me.rbFormat0.Name = "rbFormat0"
        Me.rbFormat0.Size = New System.Drawing.Size(126, 24)
        Me.rbFormat0.TabIndex = 0
        Me.rbFormat0.TabStop = True
        Me.rbFormat0.Text = "RadioButton1"
        Me.rbFormat0.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.AutoSize = True
        Me.GroupBox6.Controls.Add(Me.btnConfigure)
        Me.GroupBox6.Controls.Add(Me.cbRSTR)
        Me.GroupBox6.Controls.Add(Me.cbRSTS)
        Me.GroupBox6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox6.Location = New System.Drawing.Point(3, 354)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(250, 111)
        Me.GroupBox6.TabIndex = 5
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Auto Fill Signal Reports"
        '
        'btnConfigure
        '
        Me.btnConfigure.Location = New System.Drawing.Point(158, 52)
        Me.btnConfigure.Name = "btnConfigure"
        Me.btnConfigure.Size = New System.Drawing.Size(86, 32)
        Me.btnConfigure.TabIndex = 2
        Me.btnConfigure.Text = "Configure"
        Me.btnConfigure.UseVisualStyleBackColor = True
        '
        'cbRSTR
        '
        Me.cbRSTR.AutoSize = True
        Me.cbRSTR.Location = New System.Drawing.Point(10, 62)
        Me.cbRSTR.Name = "cbRSTR"
        Me.cbRSTR.Size = New System.Drawing.Size(147, 24)
        Me.cbRSTR.TabIndex = 1
        Me.cbRSTR.Text = "Recieved Report"
        Me.cbRSTR.UseVisualStyleBackColor = True
        '
        'cbRSTS
        '
        Me.cbRSTS.AutoSize = True
        Me.cbRSTS.Location = New System.Drawing.Point(10, 24)
        Me.cbRSTS.Name = "cbRSTS"
        Me.cbRSTS.Size = New System.Drawing.Size(115, 24)
        Me.cbRSTS.TabIndex = 0
        Me.cbRSTS.Text = "Sent Report"
        Me.cbRSTS.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.AutoSize = True
        Me.GroupBox7.Controls.Add(Me.cbHideShortCut)
        Me.GroupBox7.Controls.Add(Me.cbUpdateDB95)
        Me.GroupBox7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox7.Location = New System.Drawing.Point(3, 461)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(364, 122)
        Me.GroupBox7.TabIndex = 6
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Additional Settings"
        '
        'cbHideShortCut
        '
        Me.cbHideShortCut.AutoSize = True
        Me.cbHideShortCut.Location = New System.Drawing.Point(13, 57)
        Me.cbHideShortCut.Name = "cbHideShortCut"
        Me.cbHideShortCut.Size = New System.Drawing.Size(170, 24)
        Me.cbHideShortCut.TabIndex = 1
        Me.cbHideShortCut.Text = "Hide Shortcut Menu"
        Me.cbHideShortCut.UseVisualStyleBackColor = True
        '
        'cbUpdateDB95
        '
        Me.cbUpdateDB95.AutoSize = True
        Me.cbUpdateDB95.Location = New System.Drawing.Point(15, 23)
        Me.cbUpdateDB95.Name = "cbUpdateDB95"
        Me.cbUpdateDB95.Size = New System.Drawing.Size(343, 24)
        Me.cbUpdateDB95.TabIndex = 0
        Me.cbUpdateDB95.Text = "Update TenTen Users DB on logged contact"
        Me.cbUpdateDB95.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Button4.AutoSize = True
        Me.Button4.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button4.Location = New System.Drawing.Point(47, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 30)
        Me.Button4.TabIndex = 7
        Me.Button4.Text = "OK"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Button5.AutoSize = True
        Me.Button5.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button5.Location = New System.Drawing.Point(128, 3)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(75, 30)
        Me.Button5.TabIndex = 8
        Me.Button5.Text = "Cancel"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.AutoSize = True
        Me.GroupBox8.Controls.Add(Me.rbKM)
        Me.GroupBox8.Controls.Add(Me.rbNM)
        Me.GroupBox8.Controls.Add(Me.rbSM)
        Me.GroupBox8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox8.Location = New System.Drawing.Point(3, 471)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(250, 68)
        Me.GroupBox8.TabIndex = 9
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Distance Measurment Units"
        '
        'rbKM
        '
        Me.rbKM.AutoSize = True
        Me.rbKM.Location = New System.Drawing.Point(157, 19)
        Me.rbKM.Name = "rbKM"
        Me.rbKM.Size = New System.Drawing.Size(50, 24)
        Me.rbKM.TabIndex = 2
        Me.rbKM.TabStop = True
        Me.rbKM.Text = "KM"
        Me.rbKM.UseVisualStyleBackColor = True
        '
        'rbNM
        '
        Me.rbNM.AutoSize = True
        Me.rbNM.Location = New System.Drawing.Point(86, 19)
        Me.rbNM.Name = "rbNM"
        Me.rbNM.Size = New System.Drawing.Size(51, 24)
        Me.rbNM.TabIndex = 1
        Me.rbNM.TabStop = True
        Me.rbNM.Text = "NM"
        Me.rbNM.UseVisualStyleBackColor = True
        '
        'rbSM
        '
        Me.rbSM.AutoSize = True
        Me.rbSM.Location = New System.Drawing.Point(14, 19)
        Me.rbSM.Name = "rbSM"
        Me.rbSM.Size = New System.Drawing.Size(51, 24)
        Me.rbSM.TabIndex = 0
        Me.rbSM.TabStop = True
        Me.rbSM.Text = "SM"
        Me.rbSM.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(638, 592)
        Me.TableLayoutPanel1.TabIndex = 10
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox3, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox5, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox7, 0, 3)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 4
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(370, 586)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.AutoSize = True
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.GroupBox8, 0, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.GroupBox4, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.GroupBox6, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.TableLayoutPanel4, 0, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.GroupBox2, 0, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(379, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 5
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(256, 586)
        Me.TableLayoutPanel3.TabIndex = 1
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.AutoSize = True
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Button4, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Button5, 1, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 545)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(250, 36)
        Me.TableLayoutPanel4.TabIndex = 10
        '
        'Setupvb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.FloralWhite
        Me.ClientSize = New System.Drawing.Size(645, 592)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "Setupvb"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Setupvb"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents cbepc070 As CheckBox
    Friend WithEvents cbExternal As CheckBox
    Friend WithEvents cbMember As CheckBox
    Friend WithEvents cbDB95 As CheckBox
    Friend WithEvents cbPwork As CheckBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents log_external As CheckBox
    Friend WithEvents log_Pwork As CheckBox
    Friend WithEvents log_cluster As CheckBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents cbQSLgroup As CheckBox
    Friend WithEvents cbGridGroup As CheckBox
    Friend WithEvents cbQSONotes As CheckBox
    Friend WithEvents cbAwardsGroup As CheckBox
    Friend WithEvents cbRSTGroup As CheckBox
    Friend WithEvents cbPrimaryKey As CheckBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents btnBackup As Button
    Friend WithEvents edFilename As TextBox
    Friend WithEvents btnBrowse As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents cbAuto As CheckBox
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents rbformat3 As RadioButton
    Friend WithEvents rbFormat2 As RadioButton
    Friend WithEvents rbFormat1 As RadioButton
    Friend WithEvents rbFormat0 As RadioButton
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents btnConfigure As Button
    Friend WithEvents cbRSTR As CheckBox
    Friend WithEvents cbRSTS As CheckBox
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents cbHideShortCut As CheckBox
    Friend WithEvents cbUpdateDB95 As CheckBox
    Friend WithEvents Button4 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents GroupBox8 As GroupBox
    Friend WithEvents rbKM As RadioButton
    Friend WithEvents rbNM As RadioButton
    Friend WithEvents rbSM As RadioButton
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As TableLayoutPanel
    Friend WithEvents log_radio As CheckBox
End Class
