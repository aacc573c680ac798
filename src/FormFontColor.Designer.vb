<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormFontColor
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
        Me.btnFormColor = New System.Windows.Forms.Button()
        Me.btnLabelColor = New System.Windows.Forms.Button()
        Me.btnEditColor = New System.Windows.Forms.Button()
        Me.btnLabelFont = New System.Windows.Forms.Button()
        Me.btnEditFont = New System.Windows.Forms.Button()
        Me.pnlPreview = New System.Windows.Forms.Panel()
        Me.lblPreview = New System.Windows.Forms.Label()
        Me.txtPreview = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.pnlPreview.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnFormColor
        '
        Me.btnFormColor.Location = New System.Drawing.Point(12, 12)
        Me.btnFormColor.Name = "btnFormColor"
        Me.btnFormColor.Size = New System.Drawing.Size(150, 31)
        Me.btnFormColor.TabIndex = 0
        Me.btnFormColor.Text = "Form Color..."
        Me.btnFormColor.UseVisualStyleBackColor = True
        '
        'btnLabelColor
        '
        Me.btnLabelColor.Location = New System.Drawing.Point(12, 49)
        Me.btnLabelColor.Name = "btnLabelColor"
        Me.btnLabelColor.Size = New System.Drawing.Size(150, 31)
        Me.btnLabelColor.TabIndex = 1
        Me.btnLabelColor.Text = "Label Color..."
        Me.btnLabelColor.UseVisualStyleBackColor = True
        '
        'btnEditColor
        '
        Me.btnEditColor.Location = New System.Drawing.Point(12, 86)
        Me.btnEditColor.Name = "btnEditColor"
        Me.btnEditColor.Size = New System.Drawing.Size(150, 31)
        Me.btnEditColor.TabIndex = 2
        Me.btnEditColor.Text = "Edit Color..."
        Me.btnEditColor.UseVisualStyleBackColor = True
        '
        'btnLabelFont
        '
        Me.btnLabelFont.Location = New System.Drawing.Point(12, 123)
        Me.btnLabelFont.Name = "btnLabelFont"
        Me.btnLabelFont.Size = New System.Drawing.Size(150, 31)
        Me.btnLabelFont.TabIndex = 3
        Me.btnLabelFont.Text = "Label Font..."
        Me.btnLabelFont.UseVisualStyleBackColor = True
        '
        'btnEditFont
        '
        Me.btnEditFont.Location = New System.Drawing.Point(12, 160)
        Me.btnEditFont.Name = "btnEditFont"
        Me.btnEditFont.Size = New System.Drawing.Size(150, 31)
        Me.btnEditFont.TabIndex = 4
        Me.btnEditFont.Text = "Edit Font..."
        Me.btnEditFont.UseVisualStyleBackColor = True
        '
        'pnlPreview
        '
        Me.pnlPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPreview.Controls.Add(Me.lblPreview)
        Me.pnlPreview.Controls.Add(Me.txtPreview)
        Me.pnlPreview.Location = New System.Drawing.Point(176, 12)
        Me.pnlPreview.Name = "pnlPreview"
        Me.pnlPreview.Size = New System.Drawing.Size(250, 179)
        Me.pnlPreview.TabIndex = 5
        '
        'lblPreview
        '
        Me.lblPreview.AutoSize = True
        Me.lblPreview.Location = New System.Drawing.Point(10, 20)
        Me.lblPreview.Name = "lblPreview"
        Me.lblPreview.Size = New System.Drawing.Size(78, 21)
        Me.lblPreview.TabIndex = 0
        Me.lblPreview.Text = "Label text"
        '
        'txtPreview
        '
        Me.txtPreview.Location = New System.Drawing.Point(10, 80)
        Me.txtPreview.Name = "txtPreview"
        Me.txtPreview.Size = New System.Drawing.Size(226, 29)
        Me.txtPreview.TabIndex = 1
        Me.txtPreview.Text = "Edit text"
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(256, 205)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(82, 31)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(344, 205)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(82, 31)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'FontDialog1
        '
        Me.FontDialog1.ShowEffects = False
        '
        'FormFontColor
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FloralWhite
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(438, 248)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.pnlPreview)
        Me.Controls.Add(Me.btnEditFont)
        Me.Controls.Add(Me.btnLabelFont)
        Me.Controls.Add(Me.btnEditColor)
        Me.Controls.Add(Me.btnLabelColor)
        Me.Controls.Add(Me.btnFormColor)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormFontColor"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Fonts and Colors"
        Me.pnlPreview.ResumeLayout(False)
        Me.pnlPreview.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnFormColor As System.Windows.Forms.Button
    Friend WithEvents btnLabelColor As System.Windows.Forms.Button
    Friend WithEvents btnEditColor As System.Windows.Forms.Button
    Friend WithEvents btnLabelFont As System.Windows.Forms.Button
    Friend WithEvents btnEditFont As System.Windows.Forms.Button
    Friend WithEvents pnlPreview As System.Windows.Forms.Panel
    Friend WithEvents lblPreview As System.Windows.Forms.Label
    Friend WithEvents txtPreview As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
End Class
