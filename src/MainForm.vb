' Declares the state of a Windows Forms window that pairs SQLite data-access objects with a
' current record index, an edit-mode flag and a refreshing flag.
Imports System.Data.SQLite
Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private da As SQLiteDataAdapter
    Private ds As DataSet
    Private cmd As SQLiteCommand
    Private Refreshing As Boolean
    Private fCurrentRecord As Integer
    Private fEditMode As Boolean
    Private components As System.ComponentModel.IContainer

End Class
