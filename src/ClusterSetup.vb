' Shows the DX cluster list in a grid so the user can choose the default cluster, shown in a
' label. The default pkey is read through ini, and its row is looked up with dm. A combo box
' filters the grid by State through bs1. Double-clicking a row stores its pkey, and the login,
' password and show-band settings are written as each control is left or clicked. btnClose_Click
' calls ini.Flush after all these writes.
Imports System.Data.SQLite
Public Class ClusterSetup

	Private Sub ClusterSetup_Load(sender As Object, e As EventArgs) Handles MyBase.Load

		UpdateFontsColors(Me)
		' If no Cluster value is stored, 107 is used. Rows(0) below expects the query to return a
		' row for that pkey.
		Dim pkey As Integer = ini.GetInteger("DXCluster", "Cluster", 107)
		'Fill 1st Label
		Dim sql As String = "select * from DXClusters where pkey=" & pkey.ToString
		Dim dt As DataTable = dm.GetDataTable(sql, "Active Cluster")
		Dim dr As DataRow = dt.Rows(0)
		Dim s As Object = dr("NickName") + "   " + dr("Address") + "   " + dr("City") + ", " + dr("State")
		lblDefaultCluster.Text = CStr(s)
		'Fill combo Box
		cboFilter.Items.Clear()
		' Index 0 is the no-filter entry. cboFilter_SelectedIndexChanged tests the index, not this
		' text.
		cboFilter.Items.Add("-- All --")
		sql = "select DISTINCT State from DXClusters order by State"
		dt = dm.GetDataTable(sql, "states")
		For Each dr In dt.Rows
			cboFilter.Items.Add(dr("State"))
		Next
		cboFilter.SelectedIndex = 0
		sql = "Select * from DXClusters"
		dt = dm.GetDataTable(sql, "Clustera")
		bs1.DataSource = dt
		dgv.DataSource = bs1
		' Widths are set by position, so they follow the column order of select *.
		dgv.Columns(0).Width = 100
		dgv.Columns(1).Width = 190
		dgv.Columns(2).Width = 175
		dgv.Columns(3).Width = 50
		dgv.Columns(4).Width = 50
		dgv.Columns(4).Visible = False
		edLogin.Text = ini.GetString("DXCluster", "Login", "")
		edPass.Text = ini.GetString("DXCluster", "Pass", "")
		cbShowband.Checked = ini.GetBoolean("DXCluster", "ShowBand", True)


	End Sub

	Private Sub cboFilter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFilter.SelectedIndexChanged

		Dim s As Object = cboFilter.SelectedItem
		If cboFilter.SelectedIndex = 0 Then
			bs1.Filter = ""
		Else
			' Choosing TX gives the filter [State] = 'TX'.
			bs1.Filter = String.Format("[State] = '{0}'", cboFilter.SelectedItem)
		End If
	End Sub

	Private Sub dgv_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv.CellDoubleClick

		Dim n As Integer = e.RowIndex
		If n < 0 OrElse dgv.Rows(n).IsNewRow Then Exit Sub
		Dim pkey As Integer = CInt(dgv.Rows(n).Cells("pkey").Value)
		' The choice is written at once, not when the form closes.
		ini.WriteInteger("DXCluster", "Cluster", pkey)
		Dim s As String = CStr(dgv.Rows(n).Cells("NickName").Value.ToString + "   " + dgv.Rows(n).Cells("Address").Value + "   " + dgv.Rows(n).Cells("City").Value + ", " + dgv.Rows(n).Cells("State").Value)

		lblDefaultCluster.Text = s
	End Sub

	''' <summary>
	''' Saved when focus leaves the box, not on each keystroke.
	''' </summary>
	Private Sub edLogin_Leave(sender As Object, e As EventArgs) Handles edLogin.Leave
		ini.WriteString("DXCluster", "Login", edLogin.Text)
	End Sub

	Private Sub edPass_Leave(sender As Object, e As EventArgs) Handles edPass.Leave
		ini.WriteString("DXCluster", "Pass", edPass.Text)
	End Sub

	Private Sub cbShowband_Click(sender As Object, e As EventArgs) Handles cbShowband.Click
		ini.WriteBoolean("DXCluster", "ShowBand", cbShowband.Checked)
	End Sub

	Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
		ini.Flush()
		Me.Close()
	End Sub
End Class
