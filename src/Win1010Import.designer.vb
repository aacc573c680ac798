<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Win1010Import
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Win1010Import))
        Me.tablelayut1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnImport = New System.Windows.Forms.Button()
        Me.cbdupes = New System.Windows.Forms.CheckBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.btnCH95 = New System.Windows.Forms.Button()
        Me.btnLog = New System.Windows.Forms.Button()
        Me.btnDB95 = New System.Windows.Forms.Button()
        Me.btnOMXYL = New System.Windows.Forms.Button()
        Me.btnContest = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.edCh95Path = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.edLogPath = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.edDB95Path = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.edOMXYLPath = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.edContestPath = New System.Windows.Forms.TextBox()
        Me.ProgCH95 = New System.Windows.Forms.ProgressBar()
        Me.ProgDaily = New System.Windows.Forms.ProgressBar()
        Me.ProgDB95 = New System.Windows.Forms.ProgressBar()
        Me.ProgOMXYL = New System.Windows.Forms.ProgressBar()
        Me.ProgContest = New System.Windows.Forms.ProgressBar()
        Me.FileListBox1 = New System.Windows.Forms.ListBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.tablelayut1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tablelayut1
        '
        Me.tablelayut1.AutoSize = True
        Me.tablelayut1.ColumnCount = 4
        Me.tablelayut1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tablelayut1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tablelayut1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tablelayut1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tablelayut1.Controls.Add(Me.btnCancel, 3, 12)
        Me.tablelayut1.Controls.Add(Me.btnImport, 2, 12)
        Me.tablelayut1.Controls.Add(Me.cbdupes, 2, 11)
        Me.tablelayut1.Controls.Add(Me.TextBox1, 0, 0)
        Me.tablelayut1.Controls.Add(Me.btnCH95, 3, 2)
        Me.tablelayut1.Controls.Add(Me.btnLog, 3, 4)
        Me.tablelayut1.Controls.Add(Me.btnDB95, 3, 6)
        Me.tablelayut1.Controls.Add(Me.btnOMXYL, 3, 8)
        Me.tablelayut1.Controls.Add(Me.btnContest, 3, 10)
        Me.tablelayut1.Controls.Add(Me.Label1, 0, 1)
        Me.tablelayut1.Controls.Add(Me.edCh95Path, 0, 2)
        Me.tablelayut1.Controls.Add(Me.Label2, 0, 3)
        Me.tablelayut1.Controls.Add(Me.edLogPath, 0, 4)
        Me.tablelayut1.Controls.Add(Me.Label3, 0, 5)
        Me.tablelayut1.Controls.Add(Me.edDB95Path, 0, 6)
        Me.tablelayut1.Controls.Add(Me.Label4, 0, 7)
        Me.tablelayut1.Controls.Add(Me.edOMXYLPath, 0, 8)
        Me.tablelayut1.Controls.Add(Me.Label5, 0, 9)
        Me.tablelayut1.Controls.Add(Me.edContestPath, 0, 10)
        Me.tablelayut1.Controls.Add(Me.ProgCH95, 1, 1)
        Me.tablelayut1.Controls.Add(Me.ProgDaily, 1, 3)
        Me.tablelayut1.Controls.Add(Me.ProgDB95, 1, 5)
        Me.tablelayut1.Controls.Add(Me.ProgOMXYL, 1, 7)
        Me.tablelayut1.Controls.Add(Me.ProgContest, 1, 9)
        Me.tablelayut1.Controls.Add(Me.FileListBox1, 0, 11)
        Me.tablelayut1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tablelayut1.Location = New System.Drawing.Point(0, 0)
        Me.tablelayut1.Name = "tablelayut1"
        Me.tablelayut1.RowCount = 13
        Me.tablelayut1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tablelayut1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tablelayut1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tablelayut1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tablelayut1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tablelayut1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tablelayut1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tablelayut1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tablelayut1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tablelayut1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tablelayut1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tablelayut1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tablelayut1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tablelayut1.Size = New System.Drawing.Size(704, 681)
        Me.tablelayut1.TabIndex = 0
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnCancel.AutoSize = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(627, 647)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(66, 31)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnImport
        '
        Me.btnImport.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnImport.AutoSize = True
        Me.btnImport.Location = New System.Drawing.Point(539, 647)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(75, 31)
        Me.btnImport.TabIndex = 1
        Me.btnImport.Text = "Import"
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'cbdupes
        '
        Me.cbdupes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbdupes.AutoSize = True
        Me.cbdupes.Checked = True
        Me.cbdupes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tablelayut1.SetColumnSpan(Me.cbdupes, 2)
        Me.cbdupes.Location = New System.Drawing.Point(539, 616)
        Me.cbdupes.Name = "cbdupes"
        Me.cbdupes.Size = New System.Drawing.Size(162, 25)
        Me.cbdupes.TabIndex = 2
        Me.cbdupes.Text = "Remove Duplicates"
        Me.cbdupes.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.tablelayut1.SetColumnSpan(Me.TextBox1, 4)
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox1.Location = New System.Drawing.Point(3, 3)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(698, 202)
        Me.TextBox1.TabIndex = 3
        Me.TextBox1.Text = resources.GetString("TextBox1.Text")
        '
        'btnCH95
        '
        Me.btnCH95.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnCH95.AutoSize = True
        Me.btnCH95.Location = New System.Drawing.Point(623, 236)
        Me.btnCH95.Name = "btnCH95"
        Me.btnCH95.Size = New System.Drawing.Size(75, 31)
        Me.btnCH95.TabIndex = 4
        Me.btnCH95.Text = "..."
        Me.btnCH95.UseVisualStyleBackColor = True
        '
        'btnLog
        '
        Me.btnLog.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnLog.AutoSize = True
        Me.btnLog.Location = New System.Drawing.Point(623, 298)
        Me.btnLog.Name = "btnLog"
        Me.btnLog.Size = New System.Drawing.Size(75, 31)
        Me.btnLog.TabIndex = 5
        Me.btnLog.Text = "..."
        Me.btnLog.UseVisualStyleBackColor = True
        '
        'btnDB95
        '
        Me.btnDB95.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnDB95.AutoSize = True
        Me.btnDB95.Location = New System.Drawing.Point(623, 360)
        Me.btnDB95.Name = "btnDB95"
        Me.btnDB95.Size = New System.Drawing.Size(75, 31)
        Me.btnDB95.TabIndex = 6
        Me.btnDB95.Text = "..."
        Me.btnDB95.UseVisualStyleBackColor = True
        '
        'btnOMXYL
        '
        Me.btnOMXYL.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnOMXYL.AutoSize = True
        Me.btnOMXYL.Location = New System.Drawing.Point(623, 422)
        Me.btnOMXYL.Name = "btnOMXYL"
        Me.btnOMXYL.Size = New System.Drawing.Size(75, 31)
        Me.btnOMXYL.TabIndex = 7
        Me.btnOMXYL.Text = "..."
        Me.btnOMXYL.UseVisualStyleBackColor = True
        '
        'btnContest
        '
        Me.btnContest.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnContest.AutoSize = True
        Me.btnContest.Location = New System.Drawing.Point(623, 484)
        Me.btnContest.Name = "btnContest"
        Me.btnContest.Size = New System.Drawing.Size(75, 31)
        Me.btnContest.TabIndex = 8
        Me.btnContest.Text = "..."
        Me.btnContest.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 210)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(247, 21)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "County Hunter File Path (ch95.dat)"
        '
        'edCh95Path
        '
        Me.edCh95Path.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tablelayut1.SetColumnSpan(Me.edCh95Path, 3)
        Me.edCh95Path.Location = New System.Drawing.Point(3, 236)
        Me.edCh95Path.Name = "edCh95Path"
        Me.edCh95Path.Size = New System.Drawing.Size(611, 29)
        Me.edCh95Path.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 272)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(168, 21)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Daily File Path (log.dat)"
        '
        'edLogPath
        '
        Me.edLogPath.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tablelayut1.SetColumnSpan(Me.edLogPath, 3)
        Me.edLogPath.Location = New System.Drawing.Point(3, 298)
        Me.edLogPath.Name = "edLogPath"
        Me.edLogPath.Size = New System.Drawing.Size(611, 29)
        Me.edLogPath.TabIndex = 12
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 334)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(246, 21)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "TenTen Data Users Path (DB95.dat)"
        '
        'edDB95Path
        '
        Me.edDB95Path.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tablelayut1.SetColumnSpan(Me.edDB95Path, 3)
        Me.edDB95Path.Location = New System.Drawing.Point(3, 360)
        Me.edDB95Path.Name = "edDB95Path"
        Me.edDB95Path.Size = New System.Drawing.Size(611, 29)
        Me.edDB95Path.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 396)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(206, 21)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "OMXYL File path (omxyl.dat)"
        '
        'edOMXYLPath
        '
        Me.edOMXYLPath.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tablelayut1.SetColumnSpan(Me.edOMXYLPath, 3)
        Me.edOMXYLPath.Location = New System.Drawing.Point(3, 422)
        Me.edOMXYLPath.Name = "edOMXYLPath"
        Me.edOMXYLPath.Size = New System.Drawing.Size(611, 29)
        Me.edOMXYLPath.TabIndex = 16
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 458)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(132, 21)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Contest Files Path"
        '
        'edContestPath
        '
        Me.edContestPath.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tablelayut1.SetColumnSpan(Me.edContestPath, 3)
        Me.edContestPath.Location = New System.Drawing.Point(3, 484)
        Me.edContestPath.Name = "edContestPath"
        Me.edContestPath.Size = New System.Drawing.Size(611, 29)
        Me.edContestPath.TabIndex = 18
        '
        'ProgCH95
        '
        Me.ProgCH95.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tablelayut1.SetColumnSpan(Me.ProgCH95, 3)
        Me.ProgCH95.Location = New System.Drawing.Point(271, 211)
        Me.ProgCH95.Name = "ProgCH95"
        Me.ProgCH95.Size = New System.Drawing.Size(430, 19)
        Me.ProgCH95.TabIndex = 19
        '
        'ProgDaily
        '
        Me.ProgDaily.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tablelayut1.SetColumnSpan(Me.ProgDaily, 3)
        Me.ProgDaily.Location = New System.Drawing.Point(271, 273)
        Me.ProgDaily.Name = "ProgDaily"
        Me.ProgDaily.Size = New System.Drawing.Size(430, 19)
        Me.ProgDaily.TabIndex = 20
        '
        'ProgDB95
        '
        Me.ProgDB95.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tablelayut1.SetColumnSpan(Me.ProgDB95, 3)
        Me.ProgDB95.Location = New System.Drawing.Point(271, 335)
        Me.ProgDB95.Name = "ProgDB95"
        Me.ProgDB95.Size = New System.Drawing.Size(430, 19)
        Me.ProgDB95.TabIndex = 21
        '
        'ProgOMXYL
        '
        Me.ProgOMXYL.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tablelayut1.SetColumnSpan(Me.ProgOMXYL, 3)
        Me.ProgOMXYL.Location = New System.Drawing.Point(271, 397)
        Me.ProgOMXYL.Name = "ProgOMXYL"
        Me.ProgOMXYL.Size = New System.Drawing.Size(430, 19)
        Me.ProgOMXYL.TabIndex = 22
        '
        'ProgContest
        '
        Me.ProgContest.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tablelayut1.SetColumnSpan(Me.ProgContest, 3)
        Me.ProgContest.Location = New System.Drawing.Point(271, 459)
        Me.ProgContest.Name = "ProgContest"
        Me.ProgContest.Size = New System.Drawing.Size(430, 19)
        Me.ProgContest.TabIndex = 23
        '
        'FileListBox1
        '
        Me.FileListBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tablelayut1.SetColumnSpan(Me.FileListBox1, 2)
        Me.FileListBox1.FormattingEnabled = True
        Me.FileListBox1.ItemHeight = 21
        Me.FileListBox1.Location = New System.Drawing.Point(3, 521)
        Me.FileListBox1.Name = "FileListBox1"
        Me.tablelayut1.SetRowSpan(Me.FileListBox1, 2)
        Me.FileListBox1.Size = New System.Drawing.Size(530, 151)
        Me.FileListBox1.TabIndex = 24
        '
        'Win1010Import
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FloralWhite
        Me.ClientSize = New System.Drawing.Size(704, 681)
        Me.Controls.Add(Me.tablelayut1)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MinimizeBox = False
        Me.Name = "Win1010Import"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Win1010Import"
        Me.tablelayut1.ResumeLayout(False)
        Me.tablelayut1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tablelayut1 As TableLayoutPanel
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnImport As Button
    Friend WithEvents cbdupes As CheckBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents btnCH95 As Button
    Friend WithEvents btnLog As Button
    Friend WithEvents btnDB95 As Button
    Friend WithEvents btnOMXYL As Button
    Friend WithEvents btnContest As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents edCh95Path As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents edLogPath As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents edDB95Path As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents edOMXYLPath As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents edContestPath As TextBox
    Friend WithEvents ProgCH95 As ProgressBar
    Friend WithEvents ProgDaily As ProgressBar
    Friend WithEvents ProgDB95 As ProgressBar
    Friend WithEvents ProgOMXYL As ProgressBar
    Friend WithEvents ProgContest As ProgressBar
    Friend WithEvents FileListBox1 As ListBox
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
End Class
