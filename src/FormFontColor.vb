''' <summary>
''' Edits the colours and fonts that UpdateFontsColors applies. The choices are held here and shown
''' on the preview panel; only OK writes them through Module1's properties to the ini file.
''' </summary>
Public Class FormFontColor
    Private selFormColor As Color
    Private selLabelColor As Color
    Private selEditColor As Color
    Private selLabelFont As Font
    Private selEditFont As Font

    ''' <summary>
    ''' The saved settings are applied to this form first, then copied into the five selection
    ''' fields, so the preview starts out matching what is stored.
    ''' </summary>
    Private Sub FormFontColor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UpdateFontsColors(Me)
        selFormColor = FormColor
        selLabelColor = LabelColor
        selEditColor = EditColor
        selLabelFont = LabelFont
        selEditFont = editFont
        ShowPreview()
    End Sub

    ''' <summary>
    ''' Only the selection fields feed the preview, so every pick handler calls this after changing
    ''' one of them.
    ''' </summary>
    Private Sub ShowPreview()
        pnlPreview.BackColor = selFormColor
        lblPreview.ForeColor = selLabelColor
        lblPreview.Font = selLabelFont
        txtPreview.ForeColor = selEditColor
        txtPreview.Font = selEditFont
    End Sub

    ''' <summary>
    ''' The dialog opens on the current colour. Only OK returns the new choice; any other result
    ''' hands back current, so a cancelled pick leaves the selection and preview as they were, for
    ''' example Red stays Red.
    ''' </summary>
    Private Function PickColor(current As Color) As Color
        ColorDialog1.Color = current
        If ColorDialog1.ShowDialog(Me) = DialogResult.OK Then Return ColorDialog1.Color
        Return current
    End Function

    ''' <summary>
    ''' Works like PickColor: the dialog opens on the current font, and anything but OK returns
    ''' current unchanged.
    ''' </summary>
    Private Function PickFont(current As Font) As Font
        FontDialog1.Font = current
        If FontDialog1.ShowDialog(Me) = DialogResult.OK Then Return FontDialog1.Font
        Return current
    End Function

    Private Sub btnFormColor_Click(sender As Object, e As EventArgs) Handles btnFormColor.Click
        selFormColor = PickColor(selFormColor)
        ShowPreview()
    End Sub

    Private Sub btnLabelColor_Click(sender As Object, e As EventArgs) Handles btnLabelColor.Click
        selLabelColor = PickColor(selLabelColor)
        ShowPreview()
    End Sub

    Private Sub btnEditColor_Click(sender As Object, e As EventArgs) Handles btnEditColor.Click
        selEditColor = PickColor(selEditColor)
        ShowPreview()
    End Sub

    Private Sub btnLabelFont_Click(sender As Object, e As EventArgs) Handles btnLabelFont.Click
        selLabelFont = PickFont(selLabelFont)
        ShowPreview()
    End Sub

    Private Sub btnEditFont_Click(sender As Object, e As EventArgs) Handles btnEditFont.Click
        selEditFont = PickFont(selEditFont)
        ShowPreview()
    End Sub

    ''' <summary>
    ''' Each setting is written from its selection field, including any the user never changed.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' btnOK carries DialogResult.OK, so the dialog closes after these are saved.
        FormColor = selFormColor
        LabelColor = selLabelColor
        EditColor = selEditColor
        LabelFont = selLabelFont
        editFont = selEditFont
    End Sub
End Class
