<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RadioControl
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.rbRig1 = New System.Windows.Forms.RadioButton()
        Me.rbRig2 = New System.Windows.Forms.RadioButton()
        Me.btnEnable = New System.Windows.Forms.Button()
        Me.btnConfig = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btn60 = New System.Windows.Forms.Button()
        Me.btn40 = New System.Windows.Forms.Button()
        Me.btn30 = New System.Windows.Forms.Button()
        Me.btn10 = New System.Windows.Forms.Button()
        Me.btn12 = New System.Windows.Forms.Button()
        Me.btn15 = New System.Windows.Forms.Button()
        Me.btn17 = New System.Windows.Forms.Button()
        Me.btn20 = New System.Windows.Forms.Button()
        Me.btn6 = New System.Windows.Forms.Button()
        Me.btn2 = New System.Windows.Forms.Button()
        Me.btn125 = New System.Windows.Forms.Button()
        Me.btn70 = New System.Windows.Forms.Button()
        Me.btnGen = New System.Windows.Forms.Button()
        Me.btn160 = New System.Windows.Forms.Button()
        Me.btn80 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.md_am = New System.Windows.Forms.Label()
        Me.md_fm = New System.Windows.Forms.Label()
        Me.md_usb = New System.Windows.Forms.Label()
        Me.md_lsb = New System.Windows.Forms.Label()
        Me.md_cwn = New System.Windows.Forms.Label()
        Me.lblRX = New System.Windows.Forms.Label()
        Me.lblTX = New System.Windows.Forms.Label()
        Me.md_datl = New System.Windows.Forms.Label()
        Me.md_datu = New System.Windows.Forms.Label()
        Me.md_cwr = New System.Windows.Forms.Label()
        Me.lblFreq = New System.Windows.Forms.Label()
        Me.lblModel = New System.Windows.Forms.Label()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 5
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.rbRig1, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.rbRig2, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.btnEnable, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.btnConfig, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.btnClose, 4, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.btn60, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btn40, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btn30, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btn10, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.btn12, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.btn15, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.btn17, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.btn20, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.btn6, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.btn2, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.btn125, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.btn70, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.btnGen, 4, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.btn160, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btn80, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(384, 241)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'rbRig1
        '
        Me.rbRig1.AutoSize = True
        Me.rbRig1.Checked = True
        Me.rbRig1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRig1.Location = New System.Drawing.Point(3, 210)
        Me.rbRig1.Name = "rbRig1"
        Me.rbRig1.Size = New System.Drawing.Size(62, 22)
        Me.rbRig1.TabIndex = 0
        Me.rbRig1.TabStop = True
        Me.rbRig1.Text = "Rig 1"
        Me.rbRig1.UseVisualStyleBackColor = True
        '
        'rbRig2
        '
        Me.rbRig2.AutoSize = True
        Me.rbRig2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRig2.Location = New System.Drawing.Point(79, 210)
        Me.rbRig2.Name = "rbRig2"
        Me.rbRig2.Size = New System.Drawing.Size(62, 22)
        Me.rbRig2.TabIndex = 1
        Me.rbRig2.Text = "Rig 2"
        Me.rbRig2.UseVisualStyleBackColor = True
        '
        'btnEnable
        '
        Me.btnEnable.AutoSize = True
        Me.btnEnable.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEnable.Location = New System.Drawing.Point(155, 210)
        Me.btnEnable.Name = "btnEnable"
        Me.btnEnable.Size = New System.Drawing.Size(70, 28)
        Me.btnEnable.TabIndex = 2
        Me.btnEnable.Text = "Enable"
        Me.btnEnable.UseVisualStyleBackColor = False
        '
        'btnConfig
        '
        Me.btnConfig.AutoSize = True
        Me.btnConfig.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfig.Location = New System.Drawing.Point(231, 210)
        Me.btnConfig.Name = "btnConfig"
        Me.btnConfig.Size = New System.Drawing.Size(70, 28)
        Me.btnConfig.TabIndex = 3
        Me.btnConfig.Text = "Config"
        Me.btnConfig.UseVisualStyleBackColor = False
        '
        'btnClose
        '
        Me.btnClose.AutoSize = True
        Me.btnClose.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(307, 210)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(74, 28)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btn60
        '
        Me.btn60.AutoSize = True
        Me.btn60.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn60.Location = New System.Drawing.Point(155, 108)
        Me.btn60.Name = "btn60"
        Me.btn60.Size = New System.Drawing.Size(70, 28)
        Me.btn60.TabIndex = 7
        Me.btn60.Tag = "2"
        Me.btn60.Text = "60M"
        Me.btn60.UseVisualStyleBackColor = False
        '
        'btn40
        '
        Me.btn40.AutoSize = True
        Me.btn40.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn40.Location = New System.Drawing.Point(231, 108)
        Me.btn40.Name = "btn40"
        Me.btn40.Size = New System.Drawing.Size(68, 28)
        Me.btn40.TabIndex = 8
        Me.btn40.Tag = "3"
        Me.btn40.Text = "40M"
        Me.btn40.UseVisualStyleBackColor = False
        '
        'btn30
        '
        Me.btn30.AutoSize = True
        Me.btn30.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn30.Location = New System.Drawing.Point(307, 108)
        Me.btn30.Name = "btn30"
        Me.btn30.Size = New System.Drawing.Size(74, 28)
        Me.btn30.TabIndex = 9
        Me.btn30.Tag = "4"
        Me.btn30.Text = "30M"
        Me.btn30.UseVisualStyleBackColor = False
        '
        'btn10
        '
        Me.btn10.AutoSize = True
        Me.btn10.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn10.Location = New System.Drawing.Point(307, 142)
        Me.btn10.Name = "btn10"
        Me.btn10.Size = New System.Drawing.Size(74, 28)
        Me.btn10.TabIndex = 10
        Me.btn10.Tag = "9"
        Me.btn10.Text = "10M"
        Me.btn10.UseVisualStyleBackColor = False
        '
        'btn12
        '
        Me.btn12.AutoSize = True
        Me.btn12.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn12.Location = New System.Drawing.Point(231, 142)
        Me.btn12.Name = "btn12"
        Me.btn12.Size = New System.Drawing.Size(70, 28)
        Me.btn12.TabIndex = 11
        Me.btn12.Tag = "8"
        Me.btn12.Text = "12M"
        Me.btn12.UseVisualStyleBackColor = False
        '
        'btn15
        '
        Me.btn15.AutoSize = True
        Me.btn15.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn15.Location = New System.Drawing.Point(155, 142)
        Me.btn15.Name = "btn15"
        Me.btn15.Size = New System.Drawing.Size(68, 28)
        Me.btn15.TabIndex = 12
        Me.btn15.Tag = "7"
        Me.btn15.Text = "15M"
        Me.btn15.UseVisualStyleBackColor = False
        '
        'btn17
        '
        Me.btn17.AutoSize = True
        Me.btn17.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn17.Location = New System.Drawing.Point(79, 142)
        Me.btn17.Name = "btn17"
        Me.btn17.Size = New System.Drawing.Size(70, 28)
        Me.btn17.TabIndex = 13
        Me.btn17.Tag = "6"
        Me.btn17.Text = "17M"
        Me.btn17.UseVisualStyleBackColor = False
        '
        'btn20
        '
        Me.btn20.AutoSize = True
        Me.btn20.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn20.Location = New System.Drawing.Point(3, 142)
        Me.btn20.Name = "btn20"
        Me.btn20.Size = New System.Drawing.Size(70, 28)
        Me.btn20.TabIndex = 14
        Me.btn20.Tag = "5"
        Me.btn20.Text = "20M"
        Me.btn20.UseVisualStyleBackColor = False
        '
        'btn6
        '
        Me.btn6.AutoSize = True
        Me.btn6.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn6.Location = New System.Drawing.Point(3, 176)
        Me.btn6.Name = "btn6"
        Me.btn6.Size = New System.Drawing.Size(70, 28)
        Me.btn6.TabIndex = 15
        Me.btn6.Tag = "10"
        Me.btn6.Text = "6M"
        Me.btn6.UseVisualStyleBackColor = False
        '
        'btn2
        '
        Me.btn2.AutoSize = True
        Me.btn2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn2.Location = New System.Drawing.Point(79, 176)
        Me.btn2.Name = "btn2"
        Me.btn2.Size = New System.Drawing.Size(70, 28)
        Me.btn2.TabIndex = 16
        Me.btn2.Tag = "11"
        Me.btn2.Text = "2M"
        Me.btn2.UseVisualStyleBackColor = False
        '
        'btn125
        '
        Me.btn125.AutoSize = True
        Me.btn125.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn125.Location = New System.Drawing.Point(155, 176)
        Me.btn125.Name = "btn125"
        Me.btn125.Size = New System.Drawing.Size(70, 28)
        Me.btn125.TabIndex = 17
        Me.btn125.Tag = "12"
        Me.btn125.Text = "1.25M"
        Me.btn125.UseVisualStyleBackColor = False
        '
        'btn70
        '
        Me.btn70.AutoSize = True
        Me.btn70.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn70.Location = New System.Drawing.Point(231, 176)
        Me.btn70.Name = "btn70"
        Me.btn70.Size = New System.Drawing.Size(70, 28)
        Me.btn70.TabIndex = 18
        Me.btn70.Tag = "13"
        Me.btn70.Text = "70cm"
        Me.btn70.UseVisualStyleBackColor = False
        '
        'btnGen
        '
        Me.btnGen.AutoSize = True
        Me.btnGen.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGen.Location = New System.Drawing.Point(307, 176)
        Me.btnGen.Name = "btnGen"
        Me.btnGen.Size = New System.Drawing.Size(74, 28)
        Me.btnGen.TabIndex = 19
        Me.btnGen.Tag = "14"
        Me.btnGen.Text = "GEN"
        Me.btnGen.UseVisualStyleBackColor = False
        '
        'btn160
        '
        Me.btn160.AutoSize = True
        Me.btn160.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn160.Location = New System.Drawing.Point(3, 108)
        Me.btn160.Name = "btn160"
        Me.btn160.Size = New System.Drawing.Size(70, 28)
        Me.btn160.TabIndex = 5
        Me.btn160.Tag = "0"
        Me.btn160.Text = "160M"
        Me.btn160.UseVisualStyleBackColor = False
        '
        'btn80
        '
        Me.btn80.AutoSize = True
        Me.btn80.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn80.Location = New System.Drawing.Point(79, 108)
        Me.btn80.Name = "btn80"
        Me.btn80.Size = New System.Drawing.Size(70, 28)
        Me.btn80.TabIndex = 6
        Me.btn80.Tag = "1"
        Me.btn80.Text = "80M"
        Me.btn80.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkOrange
        Me.TableLayoutPanel1.SetColumnSpan(Me.Panel1, 5)
        Me.Panel1.Controls.Add(Me.TableLayoutPanel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(384, 105)
        Me.Panel1.TabIndex = 20
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 5
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.md_am, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.md_fm, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.md_usb, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.md_lsb, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.md_cwn, 4, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblRX, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.lblTX, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.md_datl, 2, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.md_datu, 3, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.md_cwr, 4, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.lblFreq, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lblModel, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(384, 105)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'md_am
        '
        Me.md_am.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.md_am.AutoSize = True
        Me.md_am.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.md_am.ForeColor = System.Drawing.Color.White
        Me.md_am.Location = New System.Drawing.Point(23, 3)
        Me.md_am.Margin = New System.Windows.Forms.Padding(3)
        Me.md_am.Name = "md_am"
        Me.md_am.Size = New System.Drawing.Size(30, 18)
        Me.md_am.TabIndex = 0
        Me.md_am.Text = "AM"
        '
        'md_fm
        '
        Me.md_fm.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.md_fm.AutoSize = True
        Me.md_fm.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.md_fm.ForeColor = System.Drawing.Color.White
        Me.md_fm.Location = New System.Drawing.Point(99, 3)
        Me.md_fm.Margin = New System.Windows.Forms.Padding(3)
        Me.md_fm.Name = "md_fm"
        Me.md_fm.Size = New System.Drawing.Size(30, 18)
        Me.md_fm.TabIndex = 1
        Me.md_fm.Text = "FM"
        '
        'md_usb
        '
        Me.md_usb.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.md_usb.AutoSize = True
        Me.md_usb.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.md_usb.ForeColor = System.Drawing.Color.White
        Me.md_usb.Location = New System.Drawing.Point(170, 3)
        Me.md_usb.Margin = New System.Windows.Forms.Padding(3)
        Me.md_usb.Name = "md_usb"
        Me.md_usb.Size = New System.Drawing.Size(40, 18)
        Me.md_usb.TabIndex = 2
        Me.md_usb.Text = "USB"
        '
        'md_lsb
        '
        Me.md_lsb.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.md_lsb.AutoSize = True
        Me.md_lsb.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.md_lsb.ForeColor = System.Drawing.Color.White
        Me.md_lsb.Location = New System.Drawing.Point(247, 3)
        Me.md_lsb.Margin = New System.Windows.Forms.Padding(3)
        Me.md_lsb.Name = "md_lsb"
        Me.md_lsb.Size = New System.Drawing.Size(38, 18)
        Me.md_lsb.TabIndex = 3
        Me.md_lsb.Text = "LSB"
        '
        'md_cwn
        '
        Me.md_cwn.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.md_cwn.AutoSize = True
        Me.md_cwn.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.md_cwn.ForeColor = System.Drawing.Color.White
        Me.md_cwn.Location = New System.Drawing.Point(320, 3)
        Me.md_cwn.Margin = New System.Windows.Forms.Padding(3)
        Me.md_cwn.Name = "md_cwn"
        Me.md_cwn.Size = New System.Drawing.Size(48, 18)
        Me.md_cwn.TabIndex = 4
        Me.md_cwn.Text = "CW-N"
        '
        'lblRX
        '
        Me.lblRX.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblRX.AutoSize = True
        Me.lblRX.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRX.ForeColor = System.Drawing.Color.LawnGreen
        Me.lblRX.Location = New System.Drawing.Point(23, 84)
        Me.lblRX.Margin = New System.Windows.Forms.Padding(3)
        Me.lblRX.Name = "lblRX"
        Me.lblRX.Size = New System.Drawing.Size(29, 18)
        Me.lblRX.TabIndex = 5
        Me.lblRX.Text = "RX"
        '
        'lblTX
        '
        Me.lblTX.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTX.AutoSize = True
        Me.lblTX.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTX.ForeColor = System.Drawing.Color.Blue
        Me.lblTX.Location = New System.Drawing.Point(100, 84)
        Me.lblTX.Margin = New System.Windows.Forms.Padding(3)
        Me.lblTX.Name = "lblTX"
        Me.lblTX.Size = New System.Drawing.Size(28, 18)
        Me.lblTX.TabIndex = 6
        Me.lblTX.Text = "TX"
        Me.lblTX.Visible = False
        '
        'md_datl
        '
        Me.md_datl.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.md_datl.AutoSize = True
        Me.md_datl.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.md_datl.ForeColor = System.Drawing.Color.White
        Me.md_datl.Location = New System.Drawing.Point(165, 84)
        Me.md_datl.Margin = New System.Windows.Forms.Padding(3)
        Me.md_datl.Name = "md_datl"
        Me.md_datl.Size = New System.Drawing.Size(50, 18)
        Me.md_datl.TabIndex = 7
        Me.md_datl.Text = "DAT-L"
        '
        'md_datu
        '
        Me.md_datu.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.md_datu.AutoSize = True
        Me.md_datu.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.md_datu.ForeColor = System.Drawing.Color.White
        Me.md_datu.Location = New System.Drawing.Point(240, 84)
        Me.md_datu.Margin = New System.Windows.Forms.Padding(3)
        Me.md_datu.Name = "md_datu"
        Me.md_datu.Size = New System.Drawing.Size(52, 18)
        Me.md_datu.TabIndex = 8
        Me.md_datu.Text = "DAT-U"
        '
        'md_cwr
        '
        Me.md_cwr.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.md_cwr.AutoSize = True
        Me.md_cwr.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.md_cwr.ForeColor = System.Drawing.Color.White
        Me.md_cwr.Location = New System.Drawing.Point(320, 84)
        Me.md_cwr.Margin = New System.Windows.Forms.Padding(3)
        Me.md_cwr.Name = "md_cwr"
        Me.md_cwr.Size = New System.Drawing.Size(48, 18)
        Me.md_cwr.TabIndex = 9
        Me.md_cwr.Text = "CW-R"
        '
        'lblFreq
        '
        Me.lblFreq.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblFreq.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.lblFreq, 4)
        Me.lblFreq.Font = New System.Drawing.Font("Arial", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFreq.Location = New System.Drawing.Point(147, 27)
        Me.lblFreq.Margin = New System.Windows.Forms.Padding(3)
        Me.lblFreq.Name = "lblFreq"
        Me.lblFreq.Size = New System.Drawing.Size(234, 51)
        Me.lblFreq.TabIndex = 10
        Me.lblFreq.Text = "No Radio"
        '
        'lblModel
        '
        Me.lblModel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblModel.AutoSize = True
        Me.lblModel.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModel.Location = New System.Drawing.Point(3, 43)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.Size = New System.Drawing.Size(52, 18)
        Me.lblModel.TabIndex = 11
        Me.lblModel.Text = "Model"
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(203, 0)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(8, 8)
        Me.Button16.TabIndex = 1
        Me.Button16.Text = "Button16"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'RadioControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FloralWhite
        Me.ClientSize = New System.Drawing.Size(384, 241)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RadioControl"
        Me.Text = "Radio Controller"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents rbRig1 As RadioButton
    Friend WithEvents rbRig2 As RadioButton
    Friend WithEvents btnEnable As Button
    Friend WithEvents btnConfig As Button
    Friend WithEvents btnClose As Button
    Friend WithEvents btn60 As Button
    Friend WithEvents btn40 As Button
    Friend WithEvents btn30 As Button
    Friend WithEvents btn10 As Button
    Friend WithEvents btn12 As Button
    Friend WithEvents btn15 As Button
    Friend WithEvents btn17 As Button
    Friend WithEvents btn20 As Button
    Friend WithEvents btn6 As Button
    Friend WithEvents btn2 As Button
    Friend WithEvents btn125 As Button
    Friend WithEvents btn70 As Button
    Friend WithEvents btnGen As Button
    Friend WithEvents btn160 As Button
    Friend WithEvents btn80 As Button
    Friend WithEvents Button16 As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents md_am As Label
    Friend WithEvents md_fm As Label
    Friend WithEvents md_usb As Label
    Friend WithEvents md_lsb As Label
    Friend WithEvents md_cwn As Label
    Friend WithEvents lblRX As Label
    Friend WithEvents lblTX As Label
    Friend WithEvents md_datl As Label
    Friend WithEvents md_datu As Label
    Friend WithEvents md_cwr As Label
    Friend WithEvents lblFreq As Label
    Friend WithEvents lblModel As Label
End Class
