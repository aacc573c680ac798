<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class DXCluster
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.rxBuffer = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSend = New System.Windows.Forms.TextBox()
        Me.btnSHDX = New System.Windows.Forms.Button()
        Me.btnSHWWV = New System.Windows.Forms.Button()
        Me.btnSHUsers = New System.Windows.Forms.Button()
        Me.btnshFilters = New System.Windows.Forms.Button()
        Me.cbFilter = New System.Windows.Forms.CheckBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 10
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.TabControl1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSend, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnSHDX, 5, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnSHWWV, 6, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnSHUsers, 7, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnshFilters, 8, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.cbFilter, 9, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(979, 511)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'TabControl1
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.TabControl1, 10)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(3, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(973, 467)
        Me.TabControl1.TabIndex = 10
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.rxBuffer)
        Me.TabPage1.Location = New System.Drawing.Point(4, 30)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(965, 433)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Terminal"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'rxBuffer
        '
        Me.rxBuffer.BackColor = System.Drawing.Color.White
        Me.rxBuffer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rxBuffer.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rxBuffer.Location = New System.Drawing.Point(3, 3)
        Me.rxBuffer.Multiline = True
        Me.rxBuffer.Name = "rxBuffer"
        Me.rxBuffer.ReadOnly = True
        Me.rxBuffer.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.rxBuffer.Size = New System.Drawing.Size(959, 427)
        Me.rxBuffer.TabIndex = 0
        Me.rxBuffer.WordWrap = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dgv)
        Me.TabPage2.Location = New System.Drawing.Point(4, 30)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(965, 433)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Spots"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.AllowUserToOrderColumns = True
        Me.dgv.AllowUserToResizeColumns = False
        Me.dgv.AllowUserToResizeRows = False
        Me.dgv.BackgroundColor = System.Drawing.Color.LightGray
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv.EnableHeadersVisualStyles = False
        Me.dgv.Location = New System.Drawing.Point(3, 3)
        Me.dgv.MultiSelect = False
        Me.dgv.ReadOnly = True
        Me.dgv.Name = "dgv"
        Me.dgv.RowHeadersVisible = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Blue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        Me.dgv.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgv.Size = New System.Drawing.Size(959, 427)
        Me.dgv.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 481)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 21)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Text To Send"
        '
        'txtSend
        '
        Me.txtSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.SetColumnSpan(Me.txtSend, 4)
        Me.txtSend.Location = New System.Drawing.Point(103, 477)
        Me.txtSend.Name = "txtSend"
        Me.txtSend.Size = New System.Drawing.Size(322, 29)
        Me.txtSend.TabIndex = 12
        '
        'btnSHDX
        '
        Me.btnSHDX.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSHDX.Location = New System.Drawing.Point(431, 476)
        Me.btnSHDX.Name = "btnSHDX"
        Me.btnSHDX.Size = New System.Drawing.Size(85, 32)
        Me.btnSHDX.TabIndex = 6
        Me.btnSHDX.Text = "Show DX"
        Me.btnSHDX.UseVisualStyleBackColor = False
        '
        'btnSHWWV
        '
        Me.btnSHWWV.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSHWWV.Location = New System.Drawing.Point(522, 476)
        Me.btnSHWWV.Name = "btnSHWWV"
        Me.btnSHWWV.Size = New System.Drawing.Size(110, 32)
        Me.btnSHWWV.TabIndex = 7
        Me.btnSHWWV.Text = "Show WWV"
        Me.btnSHWWV.UseVisualStyleBackColor = False
        '
        'btnSHUsers
        '
        Me.btnSHUsers.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSHUsers.Location = New System.Drawing.Point(638, 476)
        Me.btnSHUsers.Name = "btnSHUsers"
        Me.btnSHUsers.Size = New System.Drawing.Size(110, 32)
        Me.btnSHUsers.TabIndex = 8
        Me.btnSHUsers.Text = "Show Users"
        Me.btnSHUsers.UseVisualStyleBackColor = False
        '
        'btnshFilters
        '
        Me.btnshFilters.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnshFilters.Location = New System.Drawing.Point(754, 476)
        Me.btnshFilters.Name = "btnshFilters"
        Me.btnshFilters.Size = New System.Drawing.Size(115, 32)
        Me.btnshFilters.TabIndex = 9
        Me.btnshFilters.Text = "Show Filters"
        Me.btnshFilters.UseVisualStyleBackColor = False
        '
        'cbFilter
        '
        Me.cbFilter.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cbFilter.AutoSize = True
        Me.cbFilter.Location = New System.Drawing.Point(875, 479)
        Me.cbFilter.Name = "cbFilter"
        Me.cbFilter.Size = New System.Drawing.Size(100, 25)
        Me.cbFilter.TabIndex = 13
        Me.cbFilter.Text = "10M Filter"
        Me.cbFilter.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 2000
        '
        'Timer2
        '
        Me.Timer2.Interval = 125
        '
        'DXCluster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FloralWhite
        Me.ClientSize = New System.Drawing.Size(979, 511)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "DXCluster"
        Me.Text = "DXCluster"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents btnSHDX As Button
    Friend WithEvents btnSHWWV As Button
    Friend WithEvents btnSHUsers As Button
    Friend WithEvents btnshFilters As Button
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents Label1 As Label
    Friend WithEvents txtSend As TextBox
    Friend WithEvents rxBuffer As TextBox
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Timer2 As Timer
    Friend WithEvents dgv As DataGridView
    Friend WithEvents cbFilter As CheckBox
End Class
