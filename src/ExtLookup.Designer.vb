<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExtLookup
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.qrzpass = New System.Windows.Forms.TextBox()
        Me.qrzuser = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnFCC = New System.Windows.Forms.Button()
        Me.fccpath = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.hamcallpass = New System.Windows.Forms.TextBox()
        Me.hamcalluser = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.hamqthpass = New System.Windows.Forms.TextBox()
        Me.hamqthuser = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnCS = New System.Windows.Forms.Button()
        Me.cspath = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.RacPath = New System.Windows.Forms.ComboBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.rbNone = New System.Windows.Forms.RadioButton()
        Me.rbHamCall = New System.Windows.Forms.RadioButton()
        Me.rbFCC = New System.Windows.Forms.RadioButton()
        Me.rbQRZ = New System.Windows.Forms.RadioButton()
        Me.rbHamQTH = New System.Windows.Forms.RadioButton()
        Me.rbCS = New System.Windows.Forms.RadioButton()
        Me.rbRAC = New System.Windows.Forms.RadioButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.qrzpass)
        Me.GroupBox1.Controls.Add(Me.qrzuser)
        Me.GroupBox1.Location = New System.Drawing.Point(56, 19)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Size = New System.Drawing.Size(440, 100)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "QRZ XML"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(220, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 21)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Password"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(17, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 21)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "User ID"
        '
        'qrzpass
        '
        Me.qrzpass.Location = New System.Drawing.Point(224, 62)
        Me.qrzpass.Name = "qrzpass"
        Me.qrzpass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.qrzpass.Size = New System.Drawing.Size(197, 29)
        Me.qrzpass.TabIndex = 1
        '
        'qrzuser
        '
        Me.qrzuser.Location = New System.Drawing.Point(21, 62)
        Me.qrzuser.Name = "qrzuser"
        Me.qrzuser.Size = New System.Drawing.Size(197, 29)
        Me.qrzuser.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.btnFCC)
        Me.GroupBox2.Controls.Add(Me.fccpath)
        Me.GroupBox2.Location = New System.Drawing.Point(56, 129)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.Size = New System.Drawing.Size(440, 100)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "FCC Lookup"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(7, 39)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(258, 21)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Path to FCCLookup (FCCData.db)"
        '
        'btnFCC
        '
        Me.btnFCC.Location = New System.Drawing.Point(392, 62)
        Me.btnFCC.Name = "btnFCC"
        Me.btnFCC.Size = New System.Drawing.Size(29, 29)
        Me.btnFCC.TabIndex = 1
        Me.btnFCC.Text = "..."
        Me.btnFCC.UseVisualStyleBackColor = True
        '
        'fccpath
        '
        Me.fccpath.Location = New System.Drawing.Point(7, 63)
        Me.fccpath.Name = "fccpath"
        Me.fccpath.Size = New System.Drawing.Size(379, 29)
        Me.fccpath.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.hamcallpass)
        Me.GroupBox3.Controls.Add(Me.hamcalluser)
        Me.GroupBox3.Enabled = False
        Me.GroupBox3.Location = New System.Drawing.Point(56, 239)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox3.Size = New System.Drawing.Size(440, 100)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Ham Call - UnderDevelopment"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(220, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(82, 21)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Password"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(17, 39)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 21)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "User ID"
        '
        'hamcallpass
        '
        Me.hamcallpass.Location = New System.Drawing.Point(224, 63)
        Me.hamcallpass.Name = "hamcallpass"
        Me.hamcallpass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.hamcallpass.Size = New System.Drawing.Size(197, 29)
        Me.hamcallpass.TabIndex = 5
        '
        'hamcalluser
        '
        Me.hamcalluser.Location = New System.Drawing.Point(21, 63)
        Me.hamcalluser.Name = "hamcalluser"
        Me.hamcalluser.Size = New System.Drawing.Size(197, 29)
        Me.hamcalluser.TabIndex = 4
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.hamqthpass)
        Me.GroupBox4.Controls.Add(Me.hamqthuser)
        Me.GroupBox4.Location = New System.Drawing.Point(579, 19)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox4.Size = New System.Drawing.Size(440, 100)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "HamQTH XML"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(215, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 21)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Password"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 21)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "User ID"
        '
        'hamqthpass
        '
        Me.hamqthpass.Location = New System.Drawing.Point(219, 62)
        Me.hamqthpass.Name = "hamqthpass"
        Me.hamqthpass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.hamqthpass.Size = New System.Drawing.Size(197, 29)
        Me.hamqthpass.TabIndex = 5
        '
        'hamqthuser
        '
        Me.hamqthuser.Location = New System.Drawing.Point(16, 62)
        Me.hamqthuser.Name = "hamqthuser"
        Me.hamqthuser.Size = New System.Drawing.Size(197, 29)
        Me.hamqthuser.TabIndex = 4
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.btnCS)
        Me.GroupBox5.Controls.Add(Me.cspath)
        Me.GroupBox5.Location = New System.Drawing.Point(579, 129)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox5.Size = New System.Drawing.Size(440, 100)
        Me.GroupBox5.TabIndex = 4
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Call Search"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(16, 38)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(251, 21)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Path to Callsearch (FCCData.db)"
        '
        'btnCS
        '
        Me.btnCS.Location = New System.Drawing.Point(401, 61)
        Me.btnCS.Name = "btnCS"
        Me.btnCS.Size = New System.Drawing.Size(29, 29)
        Me.btnCS.TabIndex = 4
        Me.btnCS.Text = "..."
        Me.btnCS.UseVisualStyleBackColor = True
        '
        'cspath
        '
        Me.cspath.Location = New System.Drawing.Point(16, 62)
        Me.cspath.Name = "cspath"
        Me.cspath.Size = New System.Drawing.Size(379, 29)
        Me.cspath.TabIndex = 3
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label9)
        Me.GroupBox6.Controls.Add(Me.RacPath)
        Me.GroupBox6.Location = New System.Drawing.Point(579, 239)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox6.Size = New System.Drawing.Size(440, 100)
        Me.GroupBox6.TabIndex = 5
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Radio Amateur Callbook"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(21, 62)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(140, 21)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Select Drive Path"
        '
        'RacPath
        '
        Me.RacPath.FormattingEnabled = True
        Me.RacPath.Location = New System.Drawing.Point(165, 59)
        Me.RacPath.Name = "RacPath"
        Me.RacPath.Size = New System.Drawing.Size(230, 29)
        Me.RacPath.TabIndex = 0
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(944, 347)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 30)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(878, 347)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(60, 30)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'rbNone
        '
        Me.rbNone.AutoSize = True
        Me.rbNone.Checked = True
        Me.rbNone.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNone.Location = New System.Drawing.Point(27, 352)
        Me.rbNone.Name = "rbNone"
        Me.rbNone.Size = New System.Drawing.Size(70, 25)
        Me.rbNone.TabIndex = 8
        Me.rbNone.TabStop = True
        Me.rbNone.Text = "None"
        Me.rbNone.UseVisualStyleBackColor = True
        '
        'rbHamCall
        '
        Me.rbHamCall.AutoSize = True
        Me.rbHamCall.Enabled = False
        Me.rbHamCall.Location = New System.Drawing.Point(27, 251)
        Me.rbHamCall.Name = "rbHamCall"
        Me.rbHamCall.Size = New System.Drawing.Size(14, 13)
        Me.rbHamCall.TabIndex = 9
        Me.rbHamCall.UseVisualStyleBackColor = True
        '
        'rbFCC
        '
        Me.rbFCC.AutoSize = True
        Me.rbFCC.Location = New System.Drawing.Point(27, 150)
        Me.rbFCC.Name = "rbFCC"
        Me.rbFCC.Size = New System.Drawing.Size(14, 13)
        Me.rbFCC.TabIndex = 10
        Me.rbFCC.UseVisualStyleBackColor = True
        '
        'rbQRZ
        '
        Me.rbQRZ.AutoSize = True
        Me.rbQRZ.Location = New System.Drawing.Point(27, 45)
        Me.rbQRZ.Name = "rbQRZ"
        Me.rbQRZ.Size = New System.Drawing.Size(14, 13)
        Me.rbQRZ.TabIndex = 11
        Me.rbQRZ.UseVisualStyleBackColor = True
        '
        'rbHamQTH
        '
        Me.rbHamQTH.AutoSize = True
        Me.rbHamQTH.Location = New System.Drawing.Point(558, 45)
        Me.rbHamQTH.Name = "rbHamQTH"
        Me.rbHamQTH.Size = New System.Drawing.Size(14, 13)
        Me.rbHamQTH.TabIndex = 12
        Me.rbHamQTH.UseVisualStyleBackColor = True
        '
        'rbCS
        '
        Me.rbCS.AutoSize = True
        Me.rbCS.Location = New System.Drawing.Point(558, 150)
        Me.rbCS.Name = "rbCS"
        Me.rbCS.Size = New System.Drawing.Size(14, 13)
        Me.rbCS.TabIndex = 13
        Me.rbCS.UseVisualStyleBackColor = True
        '
        'rbRAC
        '
        Me.rbRAC.AutoSize = True
        Me.rbRAC.Location = New System.Drawing.Point(558, 251)
        Me.rbRAC.Name = "rbRAC"
        Me.rbRAC.Size = New System.Drawing.Size(14, 13)
        Me.rbRAC.TabIndex = 14
        Me.rbRAC.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(276, 352)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(210, 21)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "Press F2 to show password"
        '
        'ExtLookup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FloralWhite
        Me.ClientSize = New System.Drawing.Size(1041, 384)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.rbRAC)
        Me.Controls.Add(Me.rbCS)
        Me.Controls.Add(Me.rbHamQTH)
        Me.Controls.Add(Me.rbQRZ)
        Me.Controls.Add(Me.rbFCC)
        Me.Controls.Add(Me.rbHamCall)
        Me.Controls.Add(Me.rbNone)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "ExtLookup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ExtLookup"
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
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents qrzpass As TextBox
    Friend WithEvents qrzuser As TextBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Label7 As Label
    Friend WithEvents btnFCC As Button
    Friend WithEvents fccpath As TextBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents hamcallpass As TextBox
    Friend WithEvents hamcalluser As TextBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents hamqthpass As TextBox
    Friend WithEvents hamqthuser As TextBox
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents Label8 As Label
    Friend WithEvents btnCS As Button
    Friend WithEvents cspath As TextBox
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents Label9 As Label
    Friend WithEvents RacPath As ComboBox
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnOK As Button
    Friend WithEvents rbNone As RadioButton
    Friend WithEvents rbHamCall As RadioButton
    Friend WithEvents rbFCC As RadioButton
    Friend WithEvents rbQRZ As RadioButton
    Friend WithEvents rbHamQTH As RadioButton
    Friend WithEvents rbCS As RadioButton
    Friend WithEvents rbRAC As RadioButton
    Friend WithEvents Label10 As Label
End Class
