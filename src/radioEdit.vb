''' <summary>
''' Dialog for editing a frequency and mode: setting either property fills its control, and clicking
''' OK copies the edited controls back so the caller can read the properties.
''' </summary>
Public Class RadioEdit

    Dim mFrequency As String
    Dim mMode As String

    Property Frequency As String
        Get
            Return mFrequency
        End Get
        Set(value As String)
            mFrequency = value
            txtFreq.Text = value
        End Set
    End Property
    Property Mode As String
        Get
            Return mMode
        End Get
        Set(value As String)
            mMode = value
            cboMode.SelectedItem = value
        End Set
    End Property
    Private Sub RadioEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = appIcon
        Me.BackColor = FormColor
        Me.ForeColor = LabelColor
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        mFrequency = txtFreq.Text
        ' If no mode is selected, Mode becomes Nothing.
        mMode = cboMode.SelectedItem
        ' Setting DialogResult closes a modal dialog; any other close leaves the properties at the
        ' values the caller set.
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
