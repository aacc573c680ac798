<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class MyLookup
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
        Me.memo1 = New System.Windows.Forms.RichTextBox()
        Me.SuspendLayout()
        '
        'memo1
        '
        Me.memo1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.memo1.Location = New System.Drawing.Point(0, 0)
        Me.memo1.Name = "memo1"
        Me.memo1.Size = New System.Drawing.Size(484, 311)
        Me.memo1.TabIndex = 0
        Me.memo1.Text = ""
        '
        'MyLookup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 25.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 311)
        Me.Controls.Add(Me.memo1)
        Me.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MyLookup"
        Me.Text = "External Lookup"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents memo1 As RichTextBox
End Class
