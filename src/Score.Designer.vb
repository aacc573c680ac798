<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Score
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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.submit_10x = New System.Windows.Forms.Label()
        Me.Avail_10X = New System.Windows.Forms.Label()
        Me.total_10x = New System.Windows.Forms.Label()
        Me.submit_vp = New System.Windows.Forms.Label()
        Me.Avail_vp = New System.Windows.Forms.Label()
        Me.total_vp = New System.Windows.Forms.Label()
        Me.submit_cw = New System.Windows.Forms.Label()
        Me.Avail_cw = New System.Windows.Forms.Label()
        Me.total_cw = New System.Windows.Forms.Label()
        Me.total_dx = New System.Windows.Forms.Label()
        Me.avail_dx = New System.Windows.Forms.Label()
        Me.submit_dx = New System.Windows.Forms.Label()
        Me.submit_county = New System.Windows.Forms.Label()
        Me.avail_county = New System.Windows.Forms.Label()
        Me.total_county = New System.Windows.Forms.Label()
        Me.total_pfx = New System.Windows.Forms.Label()
        Me.avail_pfx = New System.Windows.Forms.Label()
        Me.submit_pfx = New System.Windows.Forms.Label()
        Me.submit_mobile = New System.Windows.Forms.Label()
        Me.avail_mobile = New System.Windows.Forms.Label()
        Me.total_mobile = New System.Windows.Forms.Label()
        Me.total_digi = New System.Windows.Forms.Label()
        Me.avail_digi = New System.Windows.Forms.Label()
        Me.submit_digi = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Button1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.submit_10x, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Avail_10X, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.total_10x, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.submit_vp, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Avail_vp, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.total_vp, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.submit_cw, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Avail_cw, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.total_cw, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.total_dx, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.avail_dx, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.submit_dx, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.submit_county, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.avail_county, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.total_county, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.total_pfx, 3, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.avail_pfx, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.submit_pfx, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.submit_mobile, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.avail_mobile, 2, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.total_mobile, 3, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.total_digi, 3, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.avail_digi, 2, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.submit_digi, 1, 8)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 9
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(408, 232)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Button1.AutoSize = True
        Me.Button1.Location = New System.Drawing.Point(3, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 31)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Refresh"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(108, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 21)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Submitted"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(214, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 21)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Available"
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(333, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 21)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Total"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(62, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 21)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "10x"
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(68, 62)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 21)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "VP"
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(63, 86)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(36, 21)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "CW"
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(67, 110)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(32, 21)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "DX"
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(9, 134)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(90, 21)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "US County"
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(44, 158)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(55, 21)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Prefix"
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(35, 182)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 21)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Mobile"
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(37, 208)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(62, 21)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "Digital"
        '
        'submit_10x
        '
        Me.submit_10x.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.submit_10x.AutoSize = True
        Me.submit_10x.Location = New System.Drawing.Point(146, 38)
        Me.submit_10x.Name = "submit_10x"
        Me.submit_10x.Size = New System.Drawing.Size(14, 21)
        Me.submit_10x.TabIndex = 12
        Me.submit_10x.Text = " "
        '
        'Avail_10X
        '
        Me.Avail_10X.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Avail_10X.AutoSize = True
        Me.Avail_10X.Location = New System.Drawing.Point(248, 38)
        Me.Avail_10X.Name = "Avail_10X"
        Me.Avail_10X.Size = New System.Drawing.Size(14, 21)
        Me.Avail_10X.TabIndex = 13
        Me.Avail_10X.Text = " "
        '
        'total_10x
        '
        Me.total_10x.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.total_10x.AutoSize = True
        Me.total_10x.Location = New System.Drawing.Point(350, 38)
        Me.total_10x.Name = "total_10x"
        Me.total_10x.Size = New System.Drawing.Size(14, 21)
        Me.total_10x.TabIndex = 14
        Me.total_10x.Text = " "
        '
        'submit_vp
        '
        Me.submit_vp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.submit_vp.AutoSize = True
        Me.submit_vp.Location = New System.Drawing.Point(146, 62)
        Me.submit_vp.Name = "submit_vp"
        Me.submit_vp.Size = New System.Drawing.Size(14, 21)
        Me.submit_vp.TabIndex = 15
        Me.submit_vp.Text = " "
        '
        'Avail_vp
        '
        Me.Avail_vp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Avail_vp.AutoSize = True
        Me.Avail_vp.Location = New System.Drawing.Point(248, 62)
        Me.Avail_vp.Name = "Avail_vp"
        Me.Avail_vp.Size = New System.Drawing.Size(14, 21)
        Me.Avail_vp.TabIndex = 16
        Me.Avail_vp.Text = " "
        '
        'total_vp
        '
        Me.total_vp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.total_vp.AutoSize = True
        Me.total_vp.Location = New System.Drawing.Point(350, 62)
        Me.total_vp.Name = "total_vp"
        Me.total_vp.Size = New System.Drawing.Size(14, 21)
        Me.total_vp.TabIndex = 17
        Me.total_vp.Text = " "
        '
        'submit_cw
        '
        Me.submit_cw.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.submit_cw.AutoSize = True
        Me.submit_cw.Location = New System.Drawing.Point(146, 86)
        Me.submit_cw.Name = "submit_cw"
        Me.submit_cw.Size = New System.Drawing.Size(14, 21)
        Me.submit_cw.TabIndex = 18
        Me.submit_cw.Text = " "
        '
        'Avail_cw
        '
        Me.Avail_cw.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Avail_cw.AutoSize = True
        Me.Avail_cw.Location = New System.Drawing.Point(248, 86)
        Me.Avail_cw.Name = "Avail_cw"
        Me.Avail_cw.Size = New System.Drawing.Size(14, 21)
        Me.Avail_cw.TabIndex = 19
        Me.Avail_cw.Text = " "
        '
        'total_cw
        '
        Me.total_cw.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.total_cw.AutoSize = True
        Me.total_cw.Location = New System.Drawing.Point(350, 86)
        Me.total_cw.Name = "total_cw"
        Me.total_cw.Size = New System.Drawing.Size(14, 21)
        Me.total_cw.TabIndex = 20
        Me.total_cw.Text = " "
        '
        'total_dx
        '
        Me.total_dx.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.total_dx.AutoSize = True
        Me.total_dx.Location = New System.Drawing.Point(350, 110)
        Me.total_dx.Name = "total_dx"
        Me.total_dx.Size = New System.Drawing.Size(14, 21)
        Me.total_dx.TabIndex = 21
        Me.total_dx.Text = " "
        '
        'avail_dx
        '
        Me.avail_dx.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.avail_dx.AutoSize = True
        Me.avail_dx.Location = New System.Drawing.Point(248, 110)
        Me.avail_dx.Name = "avail_dx"
        Me.avail_dx.Size = New System.Drawing.Size(14, 21)
        Me.avail_dx.TabIndex = 22
        Me.avail_dx.Text = " "
        '
        'submit_dx
        '
        Me.submit_dx.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.submit_dx.AutoSize = True
        Me.submit_dx.Location = New System.Drawing.Point(146, 110)
        Me.submit_dx.Name = "submit_dx"
        Me.submit_dx.Size = New System.Drawing.Size(14, 21)
        Me.submit_dx.TabIndex = 23
        Me.submit_dx.Text = " "
        '
        'submit_county
        '
        Me.submit_county.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.submit_county.AutoSize = True
        Me.submit_county.Location = New System.Drawing.Point(146, 134)
        Me.submit_county.Name = "submit_county"
        Me.submit_county.Size = New System.Drawing.Size(14, 21)
        Me.submit_county.TabIndex = 24
        Me.submit_county.Text = " "
        '
        'avail_county
        '
        Me.avail_county.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.avail_county.AutoSize = True
        Me.avail_county.Location = New System.Drawing.Point(248, 134)
        Me.avail_county.Name = "avail_county"
        Me.avail_county.Size = New System.Drawing.Size(14, 21)
        Me.avail_county.TabIndex = 25
        Me.avail_county.Text = " "
        '
        'total_county
        '
        Me.total_county.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.total_county.AutoSize = True
        Me.total_county.Location = New System.Drawing.Point(350, 134)
        Me.total_county.Name = "total_county"
        Me.total_county.Size = New System.Drawing.Size(14, 21)
        Me.total_county.TabIndex = 26
        Me.total_county.Text = " "
        '
        'total_pfx
        '
        Me.total_pfx.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.total_pfx.AutoSize = True
        Me.total_pfx.Location = New System.Drawing.Point(350, 158)
        Me.total_pfx.Name = "total_pfx"
        Me.total_pfx.Size = New System.Drawing.Size(14, 21)
        Me.total_pfx.TabIndex = 27
        Me.total_pfx.Text = " "
        '
        'avail_pfx
        '
        Me.avail_pfx.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.avail_pfx.AutoSize = True
        Me.avail_pfx.Location = New System.Drawing.Point(248, 158)
        Me.avail_pfx.Name = "avail_pfx"
        Me.avail_pfx.Size = New System.Drawing.Size(14, 21)
        Me.avail_pfx.TabIndex = 28
        Me.avail_pfx.Text = " "
        '
        'submit_pfx
        '
        Me.submit_pfx.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.submit_pfx.AutoSize = True
        Me.submit_pfx.Location = New System.Drawing.Point(146, 158)
        Me.submit_pfx.Name = "submit_pfx"
        Me.submit_pfx.Size = New System.Drawing.Size(14, 21)
        Me.submit_pfx.TabIndex = 29
        Me.submit_pfx.Text = " "
        '
        'submit_mobile
        '
        Me.submit_mobile.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.submit_mobile.AutoSize = True
        Me.submit_mobile.Location = New System.Drawing.Point(146, 182)
        Me.submit_mobile.Name = "submit_mobile"
        Me.submit_mobile.Size = New System.Drawing.Size(14, 21)
        Me.submit_mobile.TabIndex = 30
        Me.submit_mobile.Text = " "
        '
        'avail_mobile
        '
        Me.avail_mobile.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.avail_mobile.AutoSize = True
        Me.avail_mobile.Location = New System.Drawing.Point(248, 182)
        Me.avail_mobile.Name = "avail_mobile"
        Me.avail_mobile.Size = New System.Drawing.Size(14, 21)
        Me.avail_mobile.TabIndex = 31
        Me.avail_mobile.Text = " "
        '
        'total_mobile
        '
        Me.total_mobile.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.total_mobile.AutoSize = True
        Me.total_mobile.Location = New System.Drawing.Point(350, 182)
        Me.total_mobile.Name = "total_mobile"
        Me.total_mobile.Size = New System.Drawing.Size(14, 21)
        Me.total_mobile.TabIndex = 32
        Me.total_mobile.Text = " "
        '
        'total_digi
        '
        Me.total_digi.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.total_digi.AutoSize = True
        Me.total_digi.Location = New System.Drawing.Point(350, 208)
        Me.total_digi.Name = "total_digi"
        Me.total_digi.Size = New System.Drawing.Size(14, 21)
        Me.total_digi.TabIndex = 33
        Me.total_digi.Text = " "
        '
        'avail_digi
        '
        Me.avail_digi.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.avail_digi.AutoSize = True
        Me.avail_digi.Location = New System.Drawing.Point(248, 208)
        Me.avail_digi.Name = "avail_digi"
        Me.avail_digi.Size = New System.Drawing.Size(14, 21)
        Me.avail_digi.TabIndex = 34
        Me.avail_digi.Text = " "
        '
        'submit_digi
        '
        Me.submit_digi.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.submit_digi.AutoSize = True
        Me.submit_digi.Location = New System.Drawing.Point(146, 208)
        Me.submit_digi.Name = "submit_digi"
        Me.submit_digi.Size = New System.Drawing.Size(14, 21)
        Me.submit_digi.TabIndex = 35
        Me.submit_digi.Text = " "
        '
        'Score
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FloralWhite
        Me.ClientSize = New System.Drawing.Size(408, 232)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "Score"
        Me.Text = "Win1010 Version 4 - Score Board"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Button1 As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents submit_10x As Label
    Friend WithEvents Avail_10X As Label
    Friend WithEvents total_10x As Label
    Friend WithEvents submit_vp As Label
    Friend WithEvents Avail_vp As Label
    Friend WithEvents total_vp As Label
    Friend WithEvents submit_cw As Label
    Friend WithEvents Avail_cw As Label
    Friend WithEvents total_cw As Label
    Friend WithEvents total_dx As Label
    Friend WithEvents avail_dx As Label
    Friend WithEvents submit_dx As Label
    Friend WithEvents submit_county As Label
    Friend WithEvents avail_county As Label
    Friend WithEvents total_county As Label
    Friend WithEvents total_pfx As Label
    Friend WithEvents avail_pfx As Label
    Friend WithEvents submit_pfx As Label
    Friend WithEvents submit_mobile As Label
    Friend WithEvents avail_mobile As Label
    Friend WithEvents total_mobile As Label
    Friend WithEvents total_digi As Label
    Friend WithEvents avail_digi As Label
    Friend WithEvents submit_digi As Label
End Class
