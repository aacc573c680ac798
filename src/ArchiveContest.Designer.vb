<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ArchiveContest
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
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbDelete = New System.Windows.Forms.RadioButton()
        Me.rbArcive = New System.Windows.Forms.RadioButton()
        Me.rbUnArchive = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Source = New System.Windows.Forms.ListBox()
        Me.gdDest = New System.Windows.Forms.GroupBox()
        Me.dest = New System.Windows.Forms.ListBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gdDest.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnOK, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.btnExit, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox2, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.gdDest, 0, 3)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(464, 601)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnOK.AutoSize = True
        Me.btnOK.Enabled = False
        Me.btnOK.Location = New System.Drawing.Point(154, 567)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 31)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnExit.AutoSize = True
        Me.btnExit.Location = New System.Drawing.Point(235, 567)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 31)
        Me.btnExit.TabIndex = 1
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.GroupBox1, 2)
        Me.GroupBox1.Controls.Add(Me.rbUnArchive)
        Me.GroupBox1.Controls.Add(Me.rbArcive)
        Me.GroupBox1.Controls.Add(Me.rbDelete)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(458, 68)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Select Operation"
        '
        'rbDelete
        '
        Me.rbDelete.AutoSize = True
        Me.rbDelete.Location = New System.Drawing.Point(19, 28)
        Me.rbDelete.Name = "rbDelete"
        Me.rbDelete.Size = New System.Drawing.Size(72, 25)
        Me.rbDelete.TabIndex = 0
        Me.rbDelete.TabStop = True
        Me.rbDelete.Tag = "0"
        Me.rbDelete.Text = "Delete"
        Me.rbDelete.UseVisualStyleBackColor = True
        '
        'rbArcive
        '
        Me.rbArcive.AutoSize = True
        Me.rbArcive.Location = New System.Drawing.Point(177, 28)
        Me.rbArcive.Name = "rbArcive"
        Me.rbArcive.Size = New System.Drawing.Size(80, 25)
        Me.rbArcive.TabIndex = 1
        Me.rbArcive.TabStop = True
        Me.rbArcive.Tag = "1"
        Me.rbArcive.Text = "Archive"
        Me.rbArcive.UseVisualStyleBackColor = True
        '
        'rbUnArchive
        '
        Me.rbUnArchive.AutoSize = True
        Me.rbUnArchive.Location = New System.Drawing.Point(343, 28)
        Me.rbUnArchive.Name = "rbUnArchive"
        Me.rbUnArchive.Size = New System.Drawing.Size(106, 25)
        Me.rbUnArchive.TabIndex = 2
        Me.rbUnArchive.TabStop = True
        Me.rbUnArchive.Tag = "2"
        Me.rbUnArchive.Text = "Un-Archive"
        Me.rbUnArchive.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label1, 2)
        Me.Label1.Location = New System.Drawing.Point(3, 74)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(393, 42)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Double click a name in the soruce box to move it to the operations box.  Click OK" &
                        " to  submit those file names."
        '
        'GroupBox2
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.GroupBox2, 2)
        Me.GroupBox2.Controls.Add(Me.Source)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(3, 119)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(458, 218)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Source Tables"
        '
        'Source
        '
        Me.Source.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Source.FormattingEnabled = True
        Me.Source.ItemHeight = 21
        Me.Source.Location = New System.Drawing.Point(3, 25)
        Me.Source.Name = "Source"
        Me.Source.Size = New System.Drawing.Size(452, 190)
        Me.Source.TabIndex = 0
        '
        'gdDest
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.gdDest, 2)
        Me.gdDest.Controls.Add(Me.dest)
        Me.gdDest.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gdDest.Location = New System.Drawing.Point(3, 343)
        Me.gdDest.Name = "gdDest"
        Me.gdDest.Size = New System.Drawing.Size(458, 218)
        Me.gdDest.TabIndex = 5
        Me.gdDest.TabStop = False
        '
        'dest
        '
        Me.dest.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dest.FormattingEnabled = True
        Me.dest.ItemHeight = 21
        Me.dest.Location = New System.Drawing.Point(3, 25)
        Me.dest.Name = "dest"
        Me.dest.Size = New System.Drawing.Size(452, 190)
        Me.dest.TabIndex = 0
        '
        'ArchiveContest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(464, 601)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "ArchiveContest"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Archive/Delete Contest Log"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.gdDest.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents btnOK As Button
    Friend WithEvents btnExit As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents rbUnArchive As RadioButton
    Friend WithEvents rbArcive As RadioButton
    Friend WithEvents rbDelete As RadioButton
    Friend WithEvents Label1 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Source As ListBox
    Friend WithEvents gdDest As GroupBox
    Friend WithEvents dest As ListBox
End Class
