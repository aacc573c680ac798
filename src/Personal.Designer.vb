<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Personal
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblLatitude = New System.Windows.Forms.Label()
        Me.lblLongitude = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.edsCallsign = New System.Windows.Forms.TextBox()
        Me.edTenTen = New System.Windows.Forms.TextBox()
        Me.edVP = New System.Windows.Forms.TextBox()
        Me.edP070 = New System.Windows.Forms.TextBox()
        Me.edEPC = New System.Windows.Forms.TextBox()
        Me.edFirstName = New System.Windows.Forms.TextBox()
        Me.edLastName = New System.Windows.Forms.TextBox()
        Me.edAddress1 = New System.Windows.Forms.TextBox()
        Me.edGrid = New System.Windows.Forms.TextBox()
        Me.edCity = New System.Windows.Forms.TextBox()
        Me.edCounty = New System.Windows.Forms.TextBox()
        Me.edEmail = New System.Windows.Forms.TextBox()
        Me.edstate = New System.Windows.Forms.TextBox()
        Me.edzip = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.edvpdate = New System.Windows.Forms.TextBox()
        Me.cboDX = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.ColumnCount = 5
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.lblLatitude, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.lblLongitude, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 4, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label12, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label13, 4, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label14, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.btnOK, 4, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCancel, 4, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.edsCallsign, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.edTenTen, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.edVP, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.edP070, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.edEPC, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.edFirstName, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.edLastName, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.edAddress1, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.edGrid, 4, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.edCity, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.edCounty, 4, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.edEmail, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.edstate, 2, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.edzip, 3, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 3, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label15, 3, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.edvpdate, 3, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.cboDX, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label16, 3, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 10
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(733, 346)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 3)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Callsign"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(149, 3)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 21)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Ten-Ten"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(295, 3)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 21)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "VP"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(441, 3)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 21)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "P070"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(587, 3)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 21)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "EPC"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 69)
        Me.Label6.Margin = New System.Windows.Forms.Padding(3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(92, 21)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "First Name"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(149, 69)
        Me.Label7.Margin = New System.Windows.Forms.Padding(3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 21)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Last Name"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(3, 135)
        Me.Label8.Margin = New System.Windows.Forms.Padding(3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 21)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Address Line "
        '
        'lblLatitude
        '
        Me.lblLatitude.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblLatitude.AutoSize = True
        Me.lblLatitude.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLatitude.Location = New System.Drawing.Point(149, 135)
        Me.lblLatitude.Margin = New System.Windows.Forms.Padding(3)
        Me.lblLatitude.Name = "lblLatitude"
        Me.lblLatitude.Size = New System.Drawing.Size(90, 21)
        Me.lblLatitude.TabIndex = 8
        Me.lblLatitude.Text = "N00.00000"
        '
        'lblLongitude
        '
        Me.lblLongitude.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblLongitude.AutoSize = True
        Me.lblLongitude.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLongitude.Location = New System.Drawing.Point(295, 135)
        Me.lblLongitude.Margin = New System.Windows.Forms.Padding(3)
        Me.lblLongitude.Name = "lblLongitude"
        Me.lblLongitude.Size = New System.Drawing.Size(93, 21)
        Me.lblLongitude.TabIndex = 9
        Me.lblLongitude.Text = "W000.0000"
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(587, 135)
        Me.Label11.Margin = New System.Windows.Forms.Padding(3)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(124, 21)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Grid Square (6)"
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(3, 201)
        Me.Label12.Margin = New System.Windows.Forms.Padding(3)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 21)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "City"
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(587, 201)
        Me.Label13.Margin = New System.Windows.Forms.Padding(3)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(90, 21)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "US County"
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(3, 281)
        Me.Label14.Margin = New System.Windows.Forms.Padding(3)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(117, 21)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "Email Address"
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnOK.AutoSize = True
        Me.btnOK.Location = New System.Drawing.Point(602, 269)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(112, 31)
        Me.btnOK.TabIndex = 15
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnCancel.AutoSize = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(602, 310)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(112, 31)
        Me.btnCancel.TabIndex = 16
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'edsCallsign
        '
        Me.edsCallsign.Dock = System.Windows.Forms.DockStyle.Fill
        Me.edsCallsign.Location = New System.Drawing.Point(4, 32)
        Me.edsCallsign.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.edsCallsign.Name = "edsCallsign"
        Me.edsCallsign.Size = New System.Drawing.Size(138, 29)
        Me.edsCallsign.TabIndex = 0
        '
        'edTenTen
        '
        Me.edTenTen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.edTenTen.Location = New System.Drawing.Point(150, 32)
        Me.edTenTen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.edTenTen.Name = "edTenTen"
        Me.edTenTen.Size = New System.Drawing.Size(138, 29)
        Me.edTenTen.TabIndex = 1
        '
        'edVP
        '
        Me.edVP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.edVP.Location = New System.Drawing.Point(296, 32)
        Me.edVP.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.edVP.Name = "edVP"
        Me.edVP.Size = New System.Drawing.Size(138, 29)
        Me.edVP.TabIndex = 2
        '
        'edP070
        '
        Me.edP070.Dock = System.Windows.Forms.DockStyle.Fill
        Me.edP070.Location = New System.Drawing.Point(442, 32)
        Me.edP070.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.edP070.Name = "edP070"
        Me.edP070.Size = New System.Drawing.Size(138, 29)
        Me.edP070.TabIndex = 3
        '
        'edEPC
        '
        Me.edEPC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.edEPC.Location = New System.Drawing.Point(588, 32)
        Me.edEPC.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.edEPC.Name = "edEPC"
        Me.edEPC.Size = New System.Drawing.Size(141, 29)
        Me.edEPC.TabIndex = 4
        '
        'edFirstName
        '
        Me.edFirstName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.edFirstName.Location = New System.Drawing.Point(4, 98)
        Me.edFirstName.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.edFirstName.Name = "edFirstName"
        Me.edFirstName.Size = New System.Drawing.Size(138, 29)
        Me.edFirstName.TabIndex = 5
        '
        'edLastName
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.edLastName, 2)
        Me.edLastName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.edLastName.Location = New System.Drawing.Point(150, 98)
        Me.edLastName.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.edLastName.Name = "edLastName"
        Me.edLastName.Size = New System.Drawing.Size(284, 29)
        Me.edLastName.TabIndex = 6
        '
        'edAddress1
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.edAddress1, 4)
        Me.edAddress1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.edAddress1.Location = New System.Drawing.Point(4, 164)
        Me.edAddress1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.edAddress1.Name = "edAddress1"
        Me.edAddress1.Size = New System.Drawing.Size(576, 29)
        Me.edAddress1.TabIndex = 7
        '
        'edGrid
        '
        Me.edGrid.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.edGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.edGrid.Location = New System.Drawing.Point(588, 164)
        Me.edGrid.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.edGrid.Name = "edGrid"
        Me.edGrid.Size = New System.Drawing.Size(141, 29)
        Me.edGrid.TabIndex = 8
        '
        'edCity
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.edCity, 2)
        Me.edCity.Dock = System.Windows.Forms.DockStyle.Fill
        Me.edCity.Location = New System.Drawing.Point(4, 230)
        Me.edCity.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.edCity.Name = "edCity"
        Me.edCity.Size = New System.Drawing.Size(284, 29)
        Me.edCity.TabIndex = 9
        '
        'edCounty
        '
        Me.edCounty.Dock = System.Windows.Forms.DockStyle.Fill
        Me.edCounty.Location = New System.Drawing.Point(588, 230)
        Me.edCounty.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.edCounty.Name = "edCounty"
        Me.edCounty.Size = New System.Drawing.Size(141, 29)
        Me.edCounty.TabIndex = 12
        '
        'edEmail
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.edEmail, 3)
        Me.edEmail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.edEmail.Location = New System.Drawing.Point(4, 310)
        Me.edEmail.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.edEmail.Name = "edEmail"
        Me.edEmail.Size = New System.Drawing.Size(430, 29)
        Me.edEmail.TabIndex = 13
        '
        'edstate
        '
        Me.edstate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.edstate.Location = New System.Drawing.Point(295, 228)
        Me.edstate.Name = "edstate"
        Me.edstate.Size = New System.Drawing.Size(140, 29)
        Me.edstate.TabIndex = 10
        '
        'edzip
        '
        Me.edzip.Dock = System.Windows.Forms.DockStyle.Fill
        Me.edzip.Location = New System.Drawing.Point(441, 228)
        Me.edzip.Name = "edzip"
        Me.edzip.Size = New System.Drawing.Size(140, 29)
        Me.edzip.TabIndex = 11
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(295, 201)
        Me.Label9.Margin = New System.Windows.Forms.Padding(3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(49, 21)
        Me.Label9.TabIndex = 30
        Me.Label9.Text = "State"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(441, 201)
        Me.Label10.Margin = New System.Windows.Forms.Padding(3)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(132, 21)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "Zip/Postal Code"
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(441, 281)
        Me.Label15.Margin = New System.Windows.Forms.Padding(3)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(113, 21)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "VP Issue Date"
        '
        'edvpdate
        '
        Me.edvpdate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.edvpdate.Location = New System.Drawing.Point(442, 310)
        Me.edvpdate.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.edvpdate.Name = "edvpdate"
        Me.edvpdate.Size = New System.Drawing.Size(138, 29)
        Me.edvpdate.TabIndex = 14
        '
        'cboDX
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.cboDX, 2)
        Me.cboDX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboDX.FormattingEnabled = True
        Me.cboDX.Location = New System.Drawing.Point(442, 98)
        Me.cboDX.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cboDX.Name = "cboDX"
        Me.cboDX.Size = New System.Drawing.Size(287, 29)
        Me.cboDX.TabIndex = 33
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(441, 72)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(98, 21)
        Me.Label16.TabIndex = 34
        Me.Label16.Text = "DX Country"
        '
        'Personal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.FloralWhite
        Me.ClientSize = New System.Drawing.Size(733, 346)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "Personal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Personal"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents lblLatitude As Label
    Friend WithEvents lblLongitude As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents btnOK As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents edsCallsign As TextBox
    Friend WithEvents edTenTen As TextBox
    Friend WithEvents edVP As TextBox
    Friend WithEvents edP070 As TextBox
    Friend WithEvents edEPC As TextBox
    Friend WithEvents edFirstName As TextBox
    Friend WithEvents edLastName As TextBox
    Friend WithEvents edAddress1 As TextBox
    Friend WithEvents edGrid As TextBox
    Friend WithEvents edCity As TextBox
    Friend WithEvents edCounty As TextBox
    Friend WithEvents edEmail As TextBox
    Friend WithEvents edstate As TextBox
    Friend WithEvents edzip As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents edvpdate As TextBox
    Friend WithEvents cboDX As ComboBox
    Friend WithEvents Label16 As Label
End Class
