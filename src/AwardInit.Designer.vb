<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AwardInit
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
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.cb10x = New System.Windows.Forms.CheckBox()
        Me.cbvp = New System.Windows.Forms.CheckBox()
        Me.cbMobile = New System.Windows.Forms.CheckBox()
        Me.cbDX = New System.Windows.Forms.CheckBox()
        Me.cbCounty = New System.Windows.Forms.CheckBox()
        Me.cbCW = New System.Windows.Forms.CheckBox()
        Me.cbPrefix = New System.Windows.Forms.CheckBox()
        Me.cbDigital = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(489, 71)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "This process will build the awards tables based on the availble bar files in the " &
    "Win1010 folder.  Deselect an award as necessary CLick OK to begin" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'btnOK
        '
        Me.btnOK.AutoSize = True
        Me.btnOK.Location = New System.Drawing.Point(406, 188)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 31)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.AutoSize = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(407, 228)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 31)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'cb10x
        '
        Me.cb10x.AutoSize = True
        Me.cb10x.Checked = True
        Me.cb10x.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb10x.Location = New System.Drawing.Point(48, 84)
        Me.cb10x.Name = "cb10x"
        Me.cb10x.Size = New System.Drawing.Size(83, 25)
        Me.cb10x.TabIndex = 3
        Me.cb10x.Text = "10X Bar"
        Me.cb10x.UseVisualStyleBackColor = True
        '
        'cbvp
        '
        Me.cbvp.AutoSize = True
        Me.cbvp.Checked = True
        Me.cbvp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbvp.Location = New System.Drawing.Point(48, 129)
        Me.cbvp.Name = "cbvp"
        Me.cbvp.Size = New System.Drawing.Size(75, 25)
        Me.cbvp.TabIndex = 4
        Me.cbvp.Text = "VP Bar"
        Me.cbvp.UseVisualStyleBackColor = True
        '
        'cbMobile
        '
        Me.cbMobile.AutoSize = True
        Me.cbMobile.Checked = True
        Me.cbMobile.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbMobile.Location = New System.Drawing.Point(48, 174)
        Me.cbMobile.Name = "cbMobile"
        Me.cbMobile.Size = New System.Drawing.Size(104, 25)
        Me.cbMobile.TabIndex = 5
        Me.cbMobile.Text = "Mobile Bar"
        Me.cbMobile.UseVisualStyleBackColor = True
        '
        'cbDX
        '
        Me.cbDX.AutoSize = True
        Me.cbDX.Checked = True
        Me.cbDX.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbDX.Location = New System.Drawing.Point(48, 219)
        Me.cbDX.Name = "cbDX"
        Me.cbDX.Size = New System.Drawing.Size(76, 25)
        Me.cbDX.TabIndex = 6
        Me.cbDX.Text = "DX Bar"
        Me.cbDX.UseVisualStyleBackColor = True
        '
        'cbCounty
        '
        Me.cbCounty.AutoSize = True
        Me.cbCounty.Checked = True
        Me.cbCounty.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbCounty.Location = New System.Drawing.Point(237, 84)
        Me.cbCounty.Name = "cbCounty"
        Me.cbCounty.Size = New System.Drawing.Size(106, 25)
        Me.cbCounty.TabIndex = 7
        Me.cbCounty.Text = "County Bar"
        Me.cbCounty.UseVisualStyleBackColor = True
        '
        'cbCW
        '
        Me.cbCW.AutoSize = True
        Me.cbCW.Checked = True
        Me.cbCW.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbCW.Location = New System.Drawing.Point(237, 129)
        Me.cbCW.Name = "cbCW"
        Me.cbCW.Size = New System.Drawing.Size(81, 25)
        Me.cbCW.TabIndex = 8
        Me.cbCW.Text = "CW Bar"
        Me.cbCW.UseVisualStyleBackColor = True
        '
        'cbPrefix
        '
        Me.cbPrefix.AutoSize = True
        Me.cbPrefix.Checked = True
        Me.cbPrefix.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbPrefix.Location = New System.Drawing.Point(237, 174)
        Me.cbPrefix.Name = "cbPrefix"
        Me.cbPrefix.Size = New System.Drawing.Size(95, 25)
        Me.cbPrefix.TabIndex = 9
        Me.cbPrefix.Text = "Prefix Bar"
        Me.cbPrefix.UseVisualStyleBackColor = True
        '
        'cbDigital
        '
        Me.cbDigital.AutoSize = True
        Me.cbDigital.Checked = True
        Me.cbDigital.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbDigital.Location = New System.Drawing.Point(237, 219)
        Me.cbDigital.Name = "cbDigital"
        Me.cbDigital.Size = New System.Drawing.Size(101, 25)
        Me.cbDigital.TabIndex = 10
        Me.cbDigital.Text = "Digital Bar"
        Me.cbDigital.UseVisualStyleBackColor = True
        '
        'AwardInit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FloralWhite
        Me.ClientSize = New System.Drawing.Size(489, 260)
        Me.Controls.Add(Me.cbDigital)
        Me.Controls.Add(Me.cbPrefix)
        Me.Controls.Add(Me.cbCW)
        Me.Controls.Add(Me.cbCounty)
        Me.Controls.Add(Me.cbDX)
        Me.Controls.Add(Me.cbMobile)
        Me.Controls.Add(Me.cbvp)
        Me.Controls.Add(Me.cb10x)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AwardInit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Awards Initilization"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents btnOK As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents cb10x As CheckBox
    Friend WithEvents cbvp As CheckBox
    Friend WithEvents cbMobile As CheckBox
    Friend WithEvents cbDX As CheckBox
    Friend WithEvents cbCounty As CheckBox
    Friend WithEvents cbCW As CheckBox
    Friend WithEvents cbPrefix As CheckBox
    Friend WithEvents cbDigital As CheckBox
End Class
