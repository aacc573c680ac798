''' <summary>
''' Utility > Zip to County. Shows the city, state and county that the zipcodes table holds for a
''' zip code.
''' </summary>
Public Class zipcodes

    Private Sub zipcodes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UpdateFontsColors(Me)
    End Sub

    Private Sub btnLookup_Click(sender As Object, e As EventArgs) Handles btnLookup.Click
        Dim zip As String = txtZip.Text.Trim
        ' Clearing the fields first keeps an earlier zip's city, state and county from showing
        ' after a miss.
        txtCity.Text = ""
        txtState.Text = ""
        txtCounty.Text = ""
        lblStatus.Text = " "

        ' Opens the shared connection only when it is not yet open, and this handler leaves it
        ' open afterward.
        If Not dm.IsOpen Then dm.OpenConnection(DatabaseName)
        Using cm As New SQLite.SQLiteCommand("select city, state, county from zipcodes where zip=$zip", dm.Cnn)
            cm.Parameters.AddWithValue("zip", zip)
            Using dr As SQLite.SQLiteDataReader = cm.ExecuteReader()
                ' Only the first matching row is shown; an empty or unknown zip reaches the Else
                ' branch.
                If dr.Read() Then
                    txtCity.Text = dr("city").ToString
                    txtState.Text = dr("state").ToString
                    txtCounty.Text = dr("county").ToString
                Else
                    lblStatus.Text = "Zip code " & zip & " not found."
                End If
            End Using
        End Using
    End Sub
End Class
