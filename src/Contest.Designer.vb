<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Contest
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Contest))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOffLine = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShortCutsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExternalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.layoutMain = New System.Windows.Forms.TableLayoutPanel()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.bn1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.bs1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.lblCTXw = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.lblCTXwo = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.label15 = New System.Windows.Forms.ToolStripLabel()
        Me.lblCTXepc = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.label17 = New System.Windows.Forms.ToolStripLabel()
        Me.lblctxp070 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel()
        Me.lblpoints = New System.Windows.Forms.ToolStripLabel()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.toolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.layoutEntry = New System.Windows.Forms.TableLayoutPanel()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnExternal = New System.Windows.Forms.Button()
        Me.btnLog = New System.Windows.Forms.Button()
        Me.ct_epc = New System.Windows.Forms.TextBox()
        Me.ct_p070 = New System.Windows.Forms.TextBox()
        Me.ct_grid = New System.Windows.Forms.TextBox()
        Me.ct_date = New System.Windows.Forms.TextBox()
        Me.ct_time = New System.Windows.Forms.TextBox()
        Me.ct_mode = New System.Windows.Forms.ComboBox()
        Me.lblEPC = New System.Windows.Forms.Label()
        Me.lblP070 = New System.Windows.Forms.Label()
        Me.lblGrid = New System.Windows.Forms.Label()
        Me.lblMode = New System.Windows.Forms.Label()
        Me.lbl_ctxdate = New System.Windows.Forms.Label()
        Me.lbl_ctxTime = New System.Windows.Forms.Label()
        Me.ct_callsign = New System.Windows.Forms.TextBox()
        Me.ct_tenten = New System.Windows.Forms.TextBox()
        Me.ct_name = New System.Windows.Forms.TextBox()
        Me.ct_vp = New System.Windows.Forms.TextBox()
        Me.ct_qth = New System.Windows.Forms.ComboBox()
        Me.ct_county = New System.Windows.Forms.ComboBox()
        Me.lblCallsign = New System.Windows.Forms.Label()
        Me.lblTenTen = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblCounty = New System.Windows.Forms.Label()
        Me.lblVP = New System.Windows.Forms.Label()
        Me.ct_rbus = New System.Windows.Forms.RadioButton()
        Me.ct_rbdx = New System.Windows.Forms.RadioButton()
        Me.layoutLapels = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.lblMyCall = New System.Windows.Forms.Label()
        Me.lblMy1010 = New System.Windows.Forms.Label()
        Me.lblMyEPC = New System.Windows.Forms.Label()
        Me.lblMy070 = New System.Windows.Forms.Label()
        Me.lblBR = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblMyVP = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblDist = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.layoutMain.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bn1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bn1.SuspendLayout()
        CType(Me.bs1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.layoutEntry.SuspendLayout()
        Me.layoutLapels.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.OptionsToolStripMenuItem, Me.ShortCutsToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(844, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = Global.Win1010V4.My.Resources.Resources.application_exit
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(93, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOffLine})
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.OptionsToolStripMenuItem.Text = "Options"
        '
        'mnuOffLine
        '
        Me.mnuOffLine.Image = Global.Win1010V4.My.Resources.Resources.document_open_recent
        Me.mnuOffLine.Name = "mnuOffLine"
        Me.mnuOffLine.Size = New System.Drawing.Size(157, 22)
        Me.mnuOffLine.Text = "Offline Logging"
        '
        'ShortCutsToolStripMenuItem
        '
        Me.ShortCutsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddToolStripMenuItem, Me.ClearToolStripMenuItem, Me.ExternalToolStripMenuItem})
        Me.ShortCutsToolStripMenuItem.Name = "ShortCutsToolStripMenuItem"
        Me.ShortCutsToolStripMenuItem.Size = New System.Drawing.Size(74, 20)
        Me.ShortCutsToolStripMenuItem.Text = "Short Cuts"
        '
        'AddToolStripMenuItem
        '
        Me.AddToolStripMenuItem.Image = Global.Win1010V4.My.Resources.Resources.add
        Me.AddToolStripMenuItem.Name = "AddToolStripMenuItem"
        Me.AddToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.AddToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.AddToolStripMenuItem.Text = "Add"
        '
        'ClearToolStripMenuItem
        '
        Me.ClearToolStripMenuItem.Image = Global.Win1010V4.My.Resources.Resources.editclear
        Me.ClearToolStripMenuItem.Name = "ClearToolStripMenuItem"
        Me.ClearToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.ClearToolStripMenuItem.Text = "Clear  (Esc)"
        '
        'ExternalToolStripMenuItem
        '
        Me.ExternalToolStripMenuItem.Image = Global.Win1010V4.My.Resources.Resources.web_browser
        Me.ExternalToolStripMenuItem.Name = "ExternalToolStripMenuItem"
        Me.ExternalToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F10
        Me.ExternalToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.ExternalToolStripMenuItem.Text = "External"
        '
        'layoutMain
        '
        Me.layoutMain.ColumnCount = 1
        Me.layoutMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.layoutMain.Controls.Add(Me.dgv, 0, 0)
        Me.layoutMain.Controls.Add(Me.bn1, 0, 0)
        Me.layoutMain.Controls.Add(Me.layoutEntry, 0, 3)
        Me.layoutMain.Controls.Add(Me.layoutLapels, 0, 2)
        Me.layoutMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.layoutMain.Location = New System.Drawing.Point(0, 24)
        Me.layoutMain.Name = "layoutMain"
        Me.layoutMain.RowCount = 4
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.layoutMain.Size = New System.Drawing.Size(844, 460)
        Me.layoutMain.TabIndex = 1
        '
        'dgv
        '
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv.EnableHeadersVisualStyles = False
        Me.dgv.Location = New System.Drawing.Point(3, 28)
        Me.dgv.Name = "dgv"
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Size = New System.Drawing.Size(838, 236)
        Me.dgv.TabIndex = 3
        '
        'bn1
        '
        Me.bn1.AddNewItem = Nothing
        Me.bn1.BindingSource = Me.bs1
        Me.bn1.CountItem = Me.BindingNavigatorCountItem
        Me.bn1.DeleteItem = Nothing
        Me.bn1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bn1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.ToolStripButtonDelete, Me.ToolStripLabel1, Me.lblCTXw, Me.ToolStripSeparator1, Me.ToolStripLabel2, Me.lblCTXwo, Me.ToolStripSeparator2, Me.label15, Me.lblCTXepc, Me.ToolStripSeparator3, Me.label17, Me.lblctxp070, Me.ToolStripSeparator4, Me.ToolStripLabel5, Me.lblpoints, Me.toolStripSeparator, Me.toolStripSeparator5})
        Me.bn1.Location = New System.Drawing.Point(0, 0)
        Me.bn1.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.bn1.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.bn1.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.bn1.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.bn1.Name = "bn1"
        Me.bn1.PositionItem = Me.BindingNavigatorPositionItem
        Me.bn1.Size = New System.Drawing.Size(844, 25)
        Me.bn1.TabIndex = 0
        Me.bn1.Text = "BindingNavigator1"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(47, 22)
        Me.BindingNavigatorCountItem.Text = "of {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveFirstItem.Text = "Move first"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleName = "Position"
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.BindingNavigatorPositionItem.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 23)
        Me.BindingNavigatorPositionItem.Text = "0"
        Me.BindingNavigatorPositionItem.ToolTipText = "Current position"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveNextItem.Text = "Move next"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveLastItem.Text = "Move last"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonDelete
        '
        Me.ToolStripButtonDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonDelete.Image = Global.Win1010V4.My.Resources.Resources.editdelete
        Me.ToolStripButtonDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonDelete.Name = "ToolStripButtonDelete"
        Me.ToolStripButtonDelete.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonDelete.Text = "ToolStripButton1"
        Me.ToolStripButtonDelete.ToolTipText = "Delete Current Record"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(49, 22)
        Me.ToolStripLabel1.Text = "CTX/W"
        '
        'lblCTXw
        '
        Me.lblCTXw.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCTXw.Name = "lblCTXw"
        Me.lblCTXw.Size = New System.Drawing.Size(36, 22)
        Me.lblCTXw.Text = "0000"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(59, 22)
        Me.ToolStripLabel2.Text = "CTX/WO"
        '
        'lblCTXwo
        '
        Me.lblCTXwo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCTXwo.Name = "lblCTXwo"
        Me.lblCTXwo.Size = New System.Drawing.Size(36, 22)
        Me.lblCTXwo.Text = "0000"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'label15
        '
        Me.label15.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label15.Name = "label15"
        Me.label15.Size = New System.Drawing.Size(31, 22)
        Me.label15.Text = "EPC"
        '
        'lblCTXepc
        '
        Me.lblCTXepc.Name = "lblCTXepc"
        Me.lblCTXepc.Size = New System.Drawing.Size(46, 22)
        Me.lblCTXepc.Text = "0000"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'label17
        '
        Me.label17.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label17.Name = "label17"
        Me.label17.Size = New System.Drawing.Size(37, 22)
        Me.label17.Text = "P070"
        '
        'lblctxp070
        '
        Me.lblctxp070.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblctxp070.Name = "lblctxp070"
        Me.lblctxp070.Size = New System.Drawing.Size(36, 22)
        Me.lblctxp070.Text = "0000"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Size = New System.Drawing.Size(46, 22)
        Me.ToolStripLabel5.Text = "Points"
        '
        'lblpoints
        '
        Me.lblpoints.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpoints.Name = "lblpoints"
        Me.lblpoints.Size = New System.Drawing.Size(36, 22)
        Me.lblpoints.Text = "0000"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'toolStripSeparator5
        '
        Me.toolStripSeparator5.Name = "toolStripSeparator5"
        Me.toolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'layoutEntry
        '
        Me.layoutEntry.AutoSize = True
        Me.layoutEntry.ColumnCount = 8
        Me.layoutEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.layoutEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.layoutEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.layoutEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.layoutEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.layoutEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.layoutEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.layoutEntry.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.layoutEntry.Controls.Add(Me.btnClear, 7, 2)
        Me.layoutEntry.Controls.Add(Me.btnClose, 7, 3)
        Me.layoutEntry.Controls.Add(Me.btnExternal, 6, 3)
        Me.layoutEntry.Controls.Add(Me.btnLog, 6, 2)
        Me.layoutEntry.Controls.Add(Me.ct_epc, 0, 3)
        Me.layoutEntry.Controls.Add(Me.ct_p070, 1, 3)
        Me.layoutEntry.Controls.Add(Me.ct_grid, 2, 3)
        Me.layoutEntry.Controls.Add(Me.ct_date, 4, 3)
        Me.layoutEntry.Controls.Add(Me.ct_time, 5, 3)
        Me.layoutEntry.Controls.Add(Me.ct_mode, 3, 3)
        Me.layoutEntry.Controls.Add(Me.lblEPC, 0, 2)
        Me.layoutEntry.Controls.Add(Me.lblP070, 1, 2)
        Me.layoutEntry.Controls.Add(Me.lblGrid, 2, 2)
        Me.layoutEntry.Controls.Add(Me.lblMode, 3, 2)
        Me.layoutEntry.Controls.Add(Me.lbl_ctxdate, 4, 2)
        Me.layoutEntry.Controls.Add(Me.lbl_ctxTime, 5, 2)
        Me.layoutEntry.Controls.Add(Me.ct_callsign, 0, 1)
        Me.layoutEntry.Controls.Add(Me.ct_tenten, 1, 1)
        Me.layoutEntry.Controls.Add(Me.ct_name, 2, 1)
        Me.layoutEntry.Controls.Add(Me.ct_vp, 7, 1)
        Me.layoutEntry.Controls.Add(Me.ct_qth, 3, 1)
        Me.layoutEntry.Controls.Add(Me.ct_county, 5, 1)
        Me.layoutEntry.Controls.Add(Me.lblCallsign, 0, 0)
        Me.layoutEntry.Controls.Add(Me.lblTenTen, 1, 0)
        Me.layoutEntry.Controls.Add(Me.lblName, 2, 0)
        Me.layoutEntry.Controls.Add(Me.lblCounty, 5, 0)
        Me.layoutEntry.Controls.Add(Me.lblVP, 7, 0)
        Me.layoutEntry.Controls.Add(Me.ct_rbus, 3, 0)
        Me.layoutEntry.Controls.Add(Me.ct_rbdx, 4, 0)
        Me.layoutEntry.Dock = System.Windows.Forms.DockStyle.Top
        Me.layoutEntry.Location = New System.Drawing.Point(0, 328)
        Me.layoutEntry.Margin = New System.Windows.Forms.Padding(0)
        Me.layoutEntry.Name = "layoutEntry"
        Me.layoutEntry.RowCount = 4
        Me.layoutEntry.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutEntry.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutEntry.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutEntry.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutEntry.Size = New System.Drawing.Size(844, 132)
        Me.layoutEntry.TabIndex = 1
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClear.AutoSize = True
        Me.btnClear.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.Image = Global.Win1010V4.My.Resources.Resources.editclear
        Me.btnClear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClear.Location = New System.Drawing.Point(738, 61)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(103, 31)
        Me.btnClear.TabIndex = 0
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.AutoSize = True
        Me.btnClose.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Image = Global.Win1010V4.My.Resources.Resources.application_exit
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(738, 98)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(103, 31)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnExternal
        '
        Me.btnExternal.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExternal.AutoSize = True
        Me.btnExternal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExternal.Image = Global.Win1010V4.My.Resources.Resources.web_browser
        Me.btnExternal.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExternal.Location = New System.Drawing.Point(633, 98)
        Me.btnExternal.Name = "btnExternal"
        Me.btnExternal.Size = New System.Drawing.Size(99, 31)
        Me.btnExternal.TabIndex = 2
        Me.btnExternal.Text = "External"
        Me.btnExternal.UseVisualStyleBackColor = True
        '
        'btnLog
        '
        Me.btnLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLog.AutoSize = True
        Me.btnLog.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLog.Image = Global.Win1010V4.My.Resources.Resources.add
        Me.btnLog.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLog.Location = New System.Drawing.Point(633, 61)
        Me.btnLog.Name = "btnLog"
        Me.btnLog.Size = New System.Drawing.Size(99, 31)
        Me.btnLog.TabIndex = 3
        Me.btnLog.Text = "Log"
        Me.btnLog.UseVisualStyleBackColor = True
        '
        'ct_epc
        '
        Me.ct_epc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ct_epc.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ct_epc.Location = New System.Drawing.Point(3, 98)
        Me.ct_epc.Name = "ct_epc"
        Me.ct_epc.Size = New System.Drawing.Size(99, 29)
        Me.ct_epc.TabIndex = 4
        '
        'ct_p070
        '
        Me.ct_p070.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ct_p070.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ct_p070.Location = New System.Drawing.Point(108, 98)
        Me.ct_p070.Name = "ct_p070"
        Me.ct_p070.Size = New System.Drawing.Size(99, 29)
        Me.ct_p070.TabIndex = 5
        '
        'ct_grid
        '
        Me.ct_grid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ct_grid.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ct_grid.Location = New System.Drawing.Point(213, 98)
        Me.ct_grid.Name = "ct_grid"
        Me.ct_grid.Size = New System.Drawing.Size(99, 29)
        Me.ct_grid.TabIndex = 6
        '
        'ct_date
        '
        Me.ct_date.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ct_date.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ct_date.Location = New System.Drawing.Point(423, 98)
        Me.ct_date.Name = "ct_date"
        Me.ct_date.Size = New System.Drawing.Size(99, 29)
        Me.ct_date.TabIndex = 7
        '
        'ct_time
        '
        Me.ct_time.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ct_time.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ct_time.Location = New System.Drawing.Point(528, 98)
        Me.ct_time.Name = "ct_time"
        Me.ct_time.Size = New System.Drawing.Size(99, 29)
        Me.ct_time.TabIndex = 8
        '
        'ct_mode
        '
        Me.ct_mode.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ct_mode.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ct_mode.FormattingEnabled = True
        Me.ct_mode.Location = New System.Drawing.Point(318, 98)
        Me.ct_mode.Name = "ct_mode"
        Me.ct_mode.Size = New System.Drawing.Size(99, 29)
        Me.ct_mode.TabIndex = 9
        '
        'lblEPC
        '
        Me.lblEPC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblEPC.AutoSize = True
        Me.lblEPC.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEPC.Location = New System.Drawing.Point(3, 74)
        Me.lblEPC.Name = "lblEPC"
        Me.lblEPC.Size = New System.Drawing.Size(39, 21)
        Me.lblEPC.TabIndex = 10
        Me.lblEPC.Text = "EPC"
        '
        'lblP070
        '
        Me.lblP070.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblP070.AutoSize = True
        Me.lblP070.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP070.Location = New System.Drawing.Point(108, 74)
        Me.lblP070.Name = "lblP070"
        Me.lblP070.Size = New System.Drawing.Size(37, 21)
        Me.lblP070.TabIndex = 11
        Me.lblP070.Text = "070"
        '
        'lblGrid
        '
        Me.lblGrid.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblGrid.AutoSize = True
        Me.lblGrid.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrid.Location = New System.Drawing.Point(213, 74)
        Me.lblGrid.Name = "lblGrid"
        Me.lblGrid.Size = New System.Drawing.Size(42, 21)
        Me.lblGrid.TabIndex = 12
        Me.lblGrid.Text = "Grid"
        '
        'lblMode
        '
        Me.lblMode.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblMode.AutoSize = True
        Me.lblMode.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMode.Location = New System.Drawing.Point(318, 74)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(54, 21)
        Me.lblMode.TabIndex = 13
        Me.lblMode.Text = "Mode"
        '
        'lbl_ctxdate
        '
        Me.lbl_ctxdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_ctxdate.AutoSize = True
        Me.lbl_ctxdate.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ctxdate.Location = New System.Drawing.Point(423, 74)
        Me.lbl_ctxdate.Name = "lbl_ctxdate"
        Me.lbl_ctxdate.Size = New System.Drawing.Size(80, 21)
        Me.lbl_ctxdate.TabIndex = 14
        Me.lbl_ctxdate.Text = "Date UTC"
        '
        'lbl_ctxTime
        '
        Me.lbl_ctxTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_ctxTime.AutoSize = True
        Me.lbl_ctxTime.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ctxTime.Location = New System.Drawing.Point(528, 74)
        Me.lbl_ctxTime.Name = "lbl_ctxTime"
        Me.lbl_ctxTime.Size = New System.Drawing.Size(82, 21)
        Me.lbl_ctxTime.TabIndex = 15
        Me.lbl_ctxTime.Text = "Time UTC"
        '
        'ct_callsign
        '
        Me.ct_callsign.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ct_callsign.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ct_callsign.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ct_callsign.Location = New System.Drawing.Point(3, 26)
        Me.ct_callsign.Name = "ct_callsign"
        Me.ct_callsign.Size = New System.Drawing.Size(99, 29)
        Me.ct_callsign.TabIndex = 16
        '
        'ct_tenten
        '
        Me.ct_tenten.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ct_tenten.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ct_tenten.Location = New System.Drawing.Point(108, 26)
        Me.ct_tenten.Name = "ct_tenten"
        Me.ct_tenten.Size = New System.Drawing.Size(99, 29)
        Me.ct_tenten.TabIndex = 17
        '
        'ct_name
        '
        Me.ct_name.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ct_name.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ct_name.Location = New System.Drawing.Point(213, 26)
        Me.ct_name.Name = "ct_name"
        Me.ct_name.Size = New System.Drawing.Size(99, 29)
        Me.ct_name.TabIndex = 18
        '
        'ct_vp
        '
        Me.ct_vp.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ct_vp.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ct_vp.Location = New System.Drawing.Point(738, 26)
        Me.ct_vp.Name = "ct_vp"
        Me.ct_vp.Size = New System.Drawing.Size(103, 29)
        Me.ct_vp.TabIndex = 19
        '
        'ct_qth
        '
        Me.ct_qth.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.layoutEntry.SetColumnSpan(Me.ct_qth, 2)
        Me.ct_qth.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ct_qth.FormattingEnabled = True
        Me.ct_qth.Location = New System.Drawing.Point(318, 26)
        Me.ct_qth.Name = "ct_qth"
        Me.ct_qth.Size = New System.Drawing.Size(204, 29)
        Me.ct_qth.TabIndex = 20
        '
        'ct_county
        '
        Me.ct_county.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.layoutEntry.SetColumnSpan(Me.ct_county, 2)
        Me.ct_county.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ct_county.FormattingEnabled = True
        Me.ct_county.Location = New System.Drawing.Point(528, 26)
        Me.ct_county.Name = "ct_county"
        Me.ct_county.Size = New System.Drawing.Size(204, 29)
        Me.ct_county.TabIndex = 21
        '
        'lblCallsign
        '
        Me.lblCallsign.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCallsign.AutoSize = True
        Me.lblCallsign.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCallsign.Location = New System.Drawing.Point(3, 2)
        Me.lblCallsign.Name = "lblCallsign"
        Me.lblCallsign.Size = New System.Drawing.Size(71, 21)
        Me.lblCallsign.TabIndex = 22
        Me.lblCallsign.Text = "Callsign"
        '
        'lblTenTen
        '
        Me.lblTenTen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTenTen.AutoSize = True
        Me.lblTenTen.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTenTen.Location = New System.Drawing.Point(108, 2)
        Me.lblTenTen.Name = "lblTenTen"
        Me.lblTenTen.Size = New System.Drawing.Size(70, 21)
        Me.lblTenTen.TabIndex = 23
        Me.lblTenTen.Text = "Ten-Ten"
        '
        'lblName
        '
        Me.lblName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblName.AutoSize = True
        Me.lblName.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(213, 2)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(56, 21)
        Me.lblName.TabIndex = 24
        Me.lblName.Text = "Name"
        '
        'lblCounty
        '
        Me.lblCounty.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCounty.AutoSize = True
        Me.lblCounty.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCounty.Location = New System.Drawing.Point(528, 2)
        Me.lblCounty.Name = "lblCounty"
        Me.lblCounty.Size = New System.Drawing.Size(65, 21)
        Me.lblCounty.TabIndex = 26
        Me.lblCounty.Text = "County"
        '
        'lblVP
        '
        Me.lblVP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblVP.AutoSize = True
        Me.lblVP.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVP.Location = New System.Drawing.Point(738, 2)
        Me.lblVP.Name = "lblVP"
        Me.lblVP.Size = New System.Drawing.Size(31, 21)
        Me.lblVP.TabIndex = 27
        Me.lblVP.Text = "VP"
        '
        'ct_rbus
        '
        Me.ct_rbus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ct_rbus.AutoSize = True
        Me.ct_rbus.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ct_rbus.Location = New System.Drawing.Point(318, 0)
        Me.ct_rbus.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.ct_rbus.Name = "ct_rbus"
        Me.ct_rbus.Size = New System.Drawing.Size(50, 23)
        Me.ct_rbus.TabIndex = 28
        Me.ct_rbus.TabStop = True
        Me.ct_rbus.Text = "US"
        Me.ct_rbus.UseVisualStyleBackColor = True
        '
        'ct_rbdx
        '
        Me.ct_rbdx.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ct_rbdx.AutoSize = True
        Me.ct_rbdx.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ct_rbdx.Location = New System.Drawing.Point(423, 0)
        Me.ct_rbdx.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.ct_rbdx.Name = "ct_rbdx"
        Me.ct_rbdx.Size = New System.Drawing.Size(50, 23)
        Me.ct_rbdx.TabIndex = 29
        Me.ct_rbdx.TabStop = True
        Me.ct_rbdx.Text = "DX"
        Me.ct_rbdx.UseVisualStyleBackColor = True
        '
        'layoutLapels
        '
        Me.layoutLapels.AutoSize = True
        Me.layoutLapels.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.layoutLapels.ColumnCount = 10
        Me.layoutLapels.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutLapels.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutLapels.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutLapels.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutLapels.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutLapels.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.layoutLapels.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutLapels.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutLapels.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutLapels.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.layoutLapels.Controls.Add(Me.Label1, 0, 0)
        Me.layoutLapels.Controls.Add(Me.Label3, 2, 0)
        Me.layoutLapels.Controls.Add(Me.Label4, 3, 0)
        Me.layoutLapels.Controls.Add(Me.Label2, 6, 0)
        Me.layoutLapels.Controls.Add(Me.Label5, 7, 0)
        Me.layoutLapels.Controls.Add(Me.Label7, 8, 0)
        Me.layoutLapels.Controls.Add(Me.lblDate, 0, 1)
        Me.layoutLapels.Controls.Add(Me.lblTime, 1, 1)
        Me.layoutLapels.Controls.Add(Me.lblMyCall, 2, 1)
        Me.layoutLapels.Controls.Add(Me.lblMy1010, 3, 1)
        Me.layoutLapels.Controls.Add(Me.lblMyEPC, 6, 1)
        Me.layoutLapels.Controls.Add(Me.lblMy070, 7, 1)
        Me.layoutLapels.Controls.Add(Me.lblBR, 8, 1)
        Me.layoutLapels.Controls.Add(Me.Label6, 4, 0)
        Me.layoutLapels.Controls.Add(Me.lblMyVP, 4, 1)
        Me.layoutLapels.Controls.Add(Me.Label8, 9, 0)
        Me.layoutLapels.Controls.Add(Me.lblDist, 9, 1)
        Me.layoutLapels.Dock = System.Windows.Forms.DockStyle.Top
        Me.layoutLapels.Location = New System.Drawing.Point(0, 267)
        Me.layoutLapels.Margin = New System.Windows.Forms.Padding(0)
        Me.layoutLapels.Name = "layoutLapels"
        Me.layoutLapels.RowCount = 2
        Me.layoutLapels.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutLapels.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.layoutLapels.Size = New System.Drawing.Size(844, 61)
        Me.layoutLapels.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.AutoSize = True
        Me.layoutLapels.SetColumnSpan(Me.Label1, 2)
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 6)
        Me.Label1.Margin = New System.Windows.Forms.Padding(5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Date/Time UTC"
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(142, 6)
        Me.Label3.Margin = New System.Windows.Forms.Padding(5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 21)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Callsign"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(224, 6)
        Me.Label4.Margin = New System.Windows.Forms.Padding(5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 21)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "10-10"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(572, 6)
        Me.Label2.Margin = New System.Windows.Forms.Padding(5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 21)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "EPC"
        Me.Label2.Visible = False
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(622, 6)
        Me.Label5.Margin = New System.Windows.Forms.Padding(5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 21)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "P070"
        Me.Label5.Visible = False
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(680, 6)
        Me.Label7.Margin = New System.Windows.Forms.Padding(5)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 21)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Azimuth"
        '
        'lblDate
        '
        Me.lblDate.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblDate.AutoSize = True
        Me.lblDate.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.Location = New System.Drawing.Point(4, 37)
        Me.lblDate.Margin = New System.Windows.Forms.Padding(3)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(13, 19)
        Me.lblDate.TabIndex = 8
        Me.lblDate.Text = " "
        '
        'lblTime
        '
        Me.lblTime.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTime.AutoSize = True
        Me.lblTime.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime.Location = New System.Drawing.Point(71, 36)
        Me.lblTime.Margin = New System.Windows.Forms.Padding(3)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(14, 21)
        Me.lblTime.TabIndex = 9
        Me.lblTime.Text = " "
        '
        'lblMyCall
        '
        Me.lblMyCall.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMyCall.AutoSize = True
        Me.lblMyCall.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMyCall.Location = New System.Drawing.Point(170, 36)
        Me.lblMyCall.Margin = New System.Windows.Forms.Padding(3)
        Me.lblMyCall.Name = "lblMyCall"
        Me.lblMyCall.Size = New System.Drawing.Size(14, 21)
        Me.lblMyCall.TabIndex = 10
        Me.lblMyCall.Text = " "
        '
        'lblMy1010
        '
        Me.lblMy1010.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMy1010.AutoSize = True
        Me.lblMy1010.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMy1010.Location = New System.Drawing.Point(243, 36)
        Me.lblMy1010.Margin = New System.Windows.Forms.Padding(3)
        Me.lblMy1010.Name = "lblMy1010"
        Me.lblMy1010.Size = New System.Drawing.Size(14, 21)
        Me.lblMy1010.TabIndex = 11
        Me.lblMy1010.Text = " "
        '
        'lblMyEPC
        '
        Me.lblMyEPC.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMyEPC.AutoSize = True
        Me.lblMyEPC.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMyEPC.Location = New System.Drawing.Point(584, 36)
        Me.lblMyEPC.Margin = New System.Windows.Forms.Padding(3)
        Me.lblMyEPC.Name = "lblMyEPC"
        Me.lblMyEPC.Size = New System.Drawing.Size(14, 21)
        Me.lblMyEPC.TabIndex = 12
        Me.lblMyEPC.Text = " "
        Me.lblMyEPC.Visible = False
        '
        'lblMy070
        '
        Me.lblMy070.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMy070.AutoSize = True
        Me.lblMy070.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMy070.Location = New System.Drawing.Point(638, 36)
        Me.lblMy070.Margin = New System.Windows.Forms.Padding(3)
        Me.lblMy070.Name = "lblMy070"
        Me.lblMy070.Size = New System.Drawing.Size(14, 21)
        Me.lblMy070.TabIndex = 13
        Me.lblMy070.Text = " "
        Me.lblMy070.Visible = False
        '
        'lblBR
        '
        Me.lblBR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblBR.AutoSize = True
        Me.lblBR.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBR.Location = New System.Drawing.Point(710, 36)
        Me.lblBR.Margin = New System.Windows.Forms.Padding(3)
        Me.lblBR.Name = "lblBR"
        Me.lblBR.Size = New System.Drawing.Size(14, 21)
        Me.lblBR.TabIndex = 14
        Me.lblBR.Text = " "
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(285, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 21)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "VP"
        '
        'lblMyVP
        '
        Me.lblMyVP.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMyVP.AutoSize = True
        Me.lblMyVP.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMyVP.Location = New System.Drawing.Point(293, 36)
        Me.lblMyVP.Name = "lblMyVP"
        Me.lblMyVP.Size = New System.Drawing.Size(14, 21)
        Me.lblMyVP.TabIndex = 17
        Me.lblMyVP.Text = " "
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(764, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(76, 19)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Distance"
        '
        'lblDist
        '
        Me.lblDist.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblDist.AutoSize = True
        Me.lblDist.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDist.Location = New System.Drawing.Point(795, 37)
        Me.lblDist.Name = "lblDist"
        Me.lblDist.Size = New System.Drawing.Size(13, 19)
        Me.lblDist.TabIndex = 19
        Me.lblDist.Text = " "
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'Contest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FloralWhite
        Me.ClientSize = New System.Drawing.Size(844, 484)
        Me.Controls.Add(Me.layoutMain)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Contest"
        Me.Text = "MyContest"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.layoutMain.ResumeLayout(False)
        Me.layoutMain.PerformLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bn1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bn1.ResumeLayout(False)
        Me.bn1.PerformLayout()
        CType(Me.bs1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.layoutEntry.ResumeLayout(False)
        Me.layoutEntry.PerformLayout()
        Me.layoutLapels.ResumeLayout(False)
        Me.layoutLapels.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents FileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents mnuOffLine As ToolStripMenuItem
    Friend WithEvents layoutMain As TableLayoutPanel
    Friend WithEvents bn1 As BindingNavigator
    Friend WithEvents BindingNavigatorCountItem As ToolStripLabel
    Friend WithEvents BindingNavigatorMoveFirstItem As ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As ToolStripSeparator
    Friend WithEvents layoutEntry As TableLayoutPanel
    Friend WithEvents btnClear As Button
    Friend WithEvents btnClose As Button
    Friend WithEvents btnExternal As Button
    Friend WithEvents btnLog As Button
    Friend WithEvents ct_epc As TextBox
    Friend WithEvents ct_p070 As TextBox
    Friend WithEvents ct_grid As TextBox
    Friend WithEvents ct_date As TextBox
    Friend WithEvents ct_time As TextBox
    Friend WithEvents ct_mode As ComboBox
    Friend WithEvents lblEPC As Label
    Friend WithEvents lblP070 As Label
    Friend WithEvents lblGrid As Label
    Friend WithEvents lblMode As Label
    Friend WithEvents lbl_ctxdate As Label
    Friend WithEvents lbl_ctxTime As Label
    Friend WithEvents ct_callsign As TextBox
    Friend WithEvents ct_tenten As TextBox
    Friend WithEvents ct_name As TextBox
    Friend WithEvents ct_vp As TextBox
    Friend WithEvents ct_qth As ComboBox
    Friend WithEvents ct_county As ComboBox
    Friend WithEvents lblCallsign As Label
    Friend WithEvents lblTenTen As Label
    Friend WithEvents lblName As Label
    Friend WithEvents lblCounty As Label
    Friend WithEvents lblVP As Label
    Friend WithEvents ct_rbus As RadioButton
    Friend WithEvents ct_rbdx As RadioButton
    Friend WithEvents layoutLapels As TableLayoutPanel
    Friend WithEvents Label1 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents lblDate As Label
    Friend WithEvents lblTime As Label
    Friend WithEvents lblMyCall As Label
    Friend WithEvents lblMy1010 As Label
    Friend WithEvents lblMyEPC As Label
    Friend WithEvents lblMy070 As Label
    Friend WithEvents lblBR As Label
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents lblCTXw As ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripLabel2 As ToolStripLabel
    Friend WithEvents lblCTXwo As ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents label15 As ToolStripLabel
    Friend WithEvents lblCTXepc As ToolStripLabel
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents label17 As ToolStripLabel
    Friend WithEvents lblctxp070 As ToolStripLabel
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents ToolStripLabel5 As ToolStripLabel
    Friend WithEvents lblpoints As ToolStripLabel
    Friend WithEvents Timer1 As Timer
    Friend WithEvents bs1 As BindingSource
    Friend WithEvents ShortCutsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AddToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ClearToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExternalToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents dgv As DataGridView
    Friend WithEvents Label6 As Label
    Friend WithEvents lblMyVP As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents lblDist As Label
    Friend WithEvents ToolStripButtonDelete As ToolStripButton
    Friend WithEvents toolStripSeparator As ToolStripSeparator
    Friend WithEvents toolStripSeparator5 As ToolStripSeparator
End Class
