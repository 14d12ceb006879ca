Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim configurationAppSettings As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader()
        Me.StatusBar1 = New System.Windows.Forms.StatusBar()
        Me.StatusBarPanel2 = New System.Windows.Forms.StatusBarPanel()
        Me.StatusBarPanel3 = New System.Windows.Forms.StatusBarPanel()
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel()
        Me.C1MainMenu1 = New C1.Win.C1Command.C1MainMenu()
        Me.C1CommandHolder1 = New C1.Win.C1Command.C1CommandHolder()
        Me.C1CommandMenu1 = New C1.Win.C1Command.C1CommandMenu()
        Me.C1CommandLink33 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command1 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink3 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command2 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink4 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command3 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink5 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command4 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink28 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command17 = New C1.Win.C1Command.C1Command()
        Me.C1CommandMenu3 = New C1.Win.C1Command.C1CommandMenu()
        Me.C1CommandLink13 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command5 = New C1.Win.C1Command.C1Command()
        Me.C1CommandMenu4 = New C1.Win.C1Command.C1CommandMenu()
        Me.C1CommandLink16 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command9 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink17 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command11 = New C1.Win.C1Command.C1Command()
        Me.C1Command10 = New C1.Win.C1Command.C1Command()
        Me.C1CommandMenu6 = New C1.Win.C1Command.C1CommandMenu()
        Me.C1CommandLink26 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command15 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink23 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command12 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink24 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command13 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink25 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command14 = New C1.Win.C1Command.C1Command()
        Me.C1CommandMenu8 = New C1.Win.C1Command.C1CommandMenu()
        Me.C1Command18 = New C1.Win.C1Command.C1Command()
        Me.C1CommandMenu7 = New C1.Win.C1Command.C1CommandMenu()
        Me.C1CommandLink31 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandMenu5 = New C1.Win.C1Command.C1CommandMenu()
        Me.C1CommandLink32 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command20 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink53 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command29 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink18 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command28 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink21 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command19 = New C1.Win.C1Command.C1Command()
        Me.C1ContextMenu1 = New C1.Win.C1Command.C1ContextMenu()
        Me.C1CommandLink6 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command6 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink9 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command16 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink12 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command21 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink27 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command22 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink35 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command24 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink7 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command7 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink52 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command8 = New C1.Win.C1Command.C1Command()
        Me.C1Command23 = New C1.Win.C1Command.C1Command()
        Me.C1ContextMenu2 = New C1.Win.C1Command.C1ContextMenu()
        Me.C1CommandLink36 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink37 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink38 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink39 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink41 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink43 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command25 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink42 = New C1.Win.C1Command.C1CommandLink()
        Me.C1ContextMenu3 = New C1.Win.C1Command.C1ContextMenu()
        Me.C1CommandLink44 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink45 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink46 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink47 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink49 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink51 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command26 = New C1.Win.C1Command.C1Command()
        Me.C1CommandLink50 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink14 = New C1.Win.C1Command.C1CommandLink()
        Me.C1Command27 = New C1.Win.C1Command.C1Command()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.C1Chart2 = New C1.Win.C1Chart.C1Chart()
        Me.C1Chart3 = New C1.Win.C1Chart.C1Chart()
        Me.C1Chart4 = New C1.Win.C1Chart.C1Chart()
        Me.C1CommandLink1 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink22 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink29 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink11 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink20 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink15 = New C1.Win.C1Command.C1CommandLink()
        Me.C1ToolBar1 = New C1.Win.C1Command.C1ToolBar()
        Me.C1CommandLink2 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink8 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink10 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink19 = New C1.Win.C1Command.C1CommandLink()
        Me.C1CommandLink30 = New C1.Win.C1Command.C1CommandLink()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.C1Chart1 = New C1.Win.C1Chart.C1Chart()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.pnl_inptox = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.fg_inputtoxdata = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.Projdat = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataTable3 = New System.Data.DataTable()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DataTable5 = New System.Data.DataTable()
        Me.DataColumn14 = New System.Data.DataColumn()
        Me.DataColumn15 = New System.Data.DataColumn()
        Me.DataColumn16 = New System.Data.DataColumn()
        Me.DataColumn17 = New System.Data.DataColumn()
        Me.DataTable6 = New System.Data.DataTable()
        Me.DataColumn18 = New System.Data.DataColumn()
        Me.DataColumn19 = New System.Data.DataColumn()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.C1FlexGrid13 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.n_ad_exp = New System.Windows.Forms.TextBox()
        Me.stat_ad_exp = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.C1FlexGrid3 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.n_ad = New System.Windows.Forms.TextBox()
        Me.stat_ad = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.n_ks = New System.Windows.Forms.TextBox()
        Me.C1FlexGrid5 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.stat_ks = New System.Windows.Forms.TextBox()
        Me.stat_cm = New System.Windows.Forms.TextBox()
        Me.n_cm = New System.Windows.Forms.TextBox()
        Me.C1FlexGrid6 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.pnl_envconc = New System.Windows.Forms.Panel()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.fg_expdata = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Timer1 = New System.Timers.Timer()
        Me.Calcdat = New System.Data.DataSet()
        Me.DataTable2 = New System.Data.DataTable()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.tbl_JPC = New System.Data.DataTable()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.DataColumn9 = New System.Data.DataColumn()
        Me.GOF_tox = New System.Data.DataTable()
        Me.DataColumn10 = New System.Data.DataColumn()
        Me.DataColumn11 = New System.Data.DataColumn()
        Me.DataColumn12 = New System.Data.DataColumn()
        Me.DataTable4 = New System.Data.DataTable()
        Me.DataColumn13 = New System.Data.DataColumn()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnl_stats = New System.Windows.Forms.Panel()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.C1FlexGrid8 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.C1FlexGrid2 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.C1FlexGrid9 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.C1FlexGrid10 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.C1FlexGrid1 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.C1FlexGrid12 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.C1FlexGrid11 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.C1FlexGrid15 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.C1FlexGrid14 = New C1.Win.C1FlexGrid.C1FlexGrid()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1CommandHolder1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1Chart2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1Chart3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1Chart4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.C1Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_inptox.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.fg_inputtoxdata, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Projdat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.C1FlexGrid13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.C1FlexGrid3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FlexGrid5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FlexGrid6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_envconc.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.fg_expdata, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox14.SuspendLayout()
        CType(Me.Timer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Calcdat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbl_JPC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GOF_tox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.pnl_stats.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        CType(Me.C1FlexGrid8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        CType(Me.C1FlexGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox10.SuspendLayout()
        CType(Me.C1FlexGrid9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox11.SuspendLayout()
        CType(Me.C1FlexGrid10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        CType(Me.C1FlexGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        CType(Me.C1FlexGrid12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox12.SuspendLayout()
        CType(Me.C1FlexGrid11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        CType(Me.C1FlexGrid15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.C1FlexGrid14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout
        '
        'StatusBar1
        '
        Me.StatusBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.StatusBar1.Dock = System.Windows.Forms.DockStyle.None
        Me.StatusBar1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.StatusBar1.Location = New System.Drawing.Point(0, 685)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel2, Me.StatusBarPanel3, Me.StatusBarPanel1})
        Me.StatusBar1.ShowPanels = true
        Me.StatusBar1.Size = New System.Drawing.Size(1010, 16)
        Me.StatusBar1.SizingGrip = false
        Me.StatusBar1.TabIndex = 3
        '
        'StatusBarPanel2
        '
        Me.StatusBarPanel2.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.None
        Me.StatusBarPanel2.Name = "StatusBarPanel2"
        Me.StatusBarPanel2.Style = System.Windows.Forms.StatusBarPanelStyle.OwnerDraw
        Me.StatusBarPanel2.Width = 296
        '
        'StatusBarPanel3
        '
        Me.StatusBarPanel3.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.None
        Me.StatusBarPanel3.Name = "StatusBarPanel3"
        Me.StatusBarPanel3.Width = 20
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel1.Name = "StatusBarPanel1"
        Me.StatusBarPanel1.Width = 694
        '
        'C1MainMenu1
        '
        Me.C1MainMenu1.AccessibleName = "Menu Bar"
        Me.C1MainMenu1.BackColor = System.Drawing.SystemColors.Menu
        Me.C1MainMenu1.CommandHolder = Me.C1CommandHolder1
        Me.C1MainMenu1.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink1, Me.C1CommandLink22, Me.C1CommandLink29, Me.C1CommandLink11, Me.C1CommandLink20, Me.C1CommandLink15})
        Me.C1MainMenu1.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.C1MainMenu1.Name = "C1MainMenu1"
        Me.C1MainMenu1.Size = New System.Drawing.Size(1016, 21)
        Me.C1MainMenu1.VisualStyle = C1.Win.C1Command.VisualStyle.Custom
        '
        'C1CommandHolder1
        '
        Me.C1CommandHolder1.Commands.Add(Me.C1CommandMenu1)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command2)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command3)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command4)
        Me.C1CommandHolder1.Commands.Add(Me.C1CommandMenu3)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command5)
        Me.C1CommandHolder1.Commands.Add(Me.C1CommandMenu4)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command9)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command10)
        Me.C1CommandHolder1.Commands.Add(Me.C1CommandMenu6)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command12)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command13)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command14)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command15)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command17)
        Me.C1CommandHolder1.Commands.Add(Me.C1CommandMenu8)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command18)
        Me.C1CommandHolder1.Commands.Add(Me.C1CommandMenu7)
        Me.C1CommandHolder1.Commands.Add(Me.C1CommandMenu5)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command19)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command20)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command1)
        Me.C1CommandHolder1.Commands.Add(Me.C1ContextMenu1)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command6)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command7)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command16)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command22)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command23)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command21)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command24)
        Me.C1CommandHolder1.Commands.Add(Me.C1ContextMenu2)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command25)
        Me.C1CommandHolder1.Commands.Add(Me.C1ContextMenu3)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command26)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command8)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command27)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command11)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command28)
        Me.C1CommandHolder1.Commands.Add(Me.C1Command29)
        Me.C1CommandHolder1.ImageList = Me.ImageList2
        Me.C1CommandHolder1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.C1CommandHolder1.Owner = Me
        '
        'C1CommandMenu1
        '
        Me.C1CommandMenu1.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink33, Me.C1CommandLink3, Me.C1CommandLink4, Me.C1CommandLink5, Me.C1CommandLink28})
        Me.C1CommandMenu1.Name = "C1CommandMenu1"
        Me.C1CommandMenu1.ShortcutText = ""
        Me.C1CommandMenu1.Text = "&File"
        '
        'C1CommandLink33
        '
        Me.C1CommandLink33.Command = Me.C1Command1
        '
        'C1Command1
        '
        Me.C1Command1.ImageIndex = 4
        Me.C1Command1.Name = "C1Command1"
        Me.C1Command1.ShortcutText = ""
        Me.C1Command1.Text = "New"
        '
        'C1CommandLink3
        '
        Me.C1CommandLink3.Command = Me.C1Command2
        Me.C1CommandLink3.Text = "&Open input file"
        '
        'C1Command2
        '
        Me.C1Command2.ImageIndex = 0
        Me.C1Command2.Name = "C1Command2"
        Me.C1Command2.ShortcutText = ""
        Me.C1Command2.Text = "&Open existing project"
        '
        'C1CommandLink4
        '
        Me.C1CommandLink4.Command = Me.C1Command3
        Me.C1CommandLink4.Text = "&Save"
        '
        'C1Command3
        '
        Me.C1Command3.ImageIndex = 1
        Me.C1Command3.Name = "C1Command3"
        Me.C1Command3.ShortcutText = ""
        Me.C1Command3.Text = "Save"
        '
        'C1CommandLink5
        '
        Me.C1CommandLink5.Command = Me.C1Command4
        '
        'C1Command4
        '
        Me.C1Command4.Name = "C1Command4"
        Me.C1Command4.ShortcutText = ""
        Me.C1Command4.Text = "S&ave as..."
        '
        'C1CommandLink28
        '
        Me.C1CommandLink28.Command = Me.C1Command17
        Me.C1CommandLink28.Delimiter = true
        '
        'C1Command17
        '
        Me.C1Command17.Name = "C1Command17"
        Me.C1Command17.ShortcutText = ""
        Me.C1Command17.Text = "E&xit"
        '
        'C1CommandMenu3
        '
        Me.C1CommandMenu3.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink13})
        Me.C1CommandMenu3.HideNonRecentLinks = false
        Me.C1CommandMenu3.Name = "C1CommandMenu3"
        Me.C1CommandMenu3.ShortcutText = ""
        Me.C1CommandMenu3.Text = "&Export"
        Me.C1CommandMenu3.VisualStyle = C1.Win.C1Command.VisualStyle.Custom
        '
        'C1CommandLink13
        '
        Me.C1CommandLink13.Command = Me.C1Command5
        Me.C1CommandLink13.Text = "&Export current output"
        '
        'C1Command5
        '
        Me.C1Command5.Name = "C1Command5"
        Me.C1Command5.ShortcutText = ""
        Me.C1Command5.Text = "&Expor&t current output"
        '
        'C1CommandMenu4
        '
        Me.C1CommandMenu4.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink16, Me.C1CommandLink17})
        Me.C1CommandMenu4.HideNonRecentLinks = false
        Me.C1CommandMenu4.Name = "C1CommandMenu4"
        Me.C1CommandMenu4.ShortcutText = ""
        Me.C1CommandMenu4.Text = "&Help"
        Me.C1CommandMenu4.VisualStyle = C1.Win.C1Command.VisualStyle.Custom
        '
        'C1CommandLink16
        '
        Me.C1CommandLink16.Command = Me.C1Command9
        Me.C1CommandLink16.Text = "ETX &Help topics"
        '
        'C1Command9
        '
        Me.C1Command9.ImageIndex = 26
        Me.C1Command9.Name = "C1Command9"
        Me.C1Command9.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.C1Command9.ShortcutText = ""
        Me.C1Command9.Text = "Contents..."
        '
        'C1CommandLink17
        '
        Me.C1CommandLink17.Command = Me.C1Command11
        Me.C1CommandLink17.Delimiter = true
        '
        'C1Command11
        '
        Me.C1Command11.Name = "C1Command11"
        Me.C1Command11.ShortcutText = ""
        Me.C1Command11.Text = "&About ETX 2.3"
        '
        'C1Command10
        '
        Me.C1Command10.ImageIndex = 26
        Me.C1Command10.Name = "C1Command10"
        Me.C1Command10.ShortcutText = ""
        Me.C1Command10.Text = "Index..."
        Me.C1Command10.ToolTipText = "Help"
        '
        'C1CommandMenu6
        '
        Me.C1CommandMenu6.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink26, Me.C1CommandLink23, Me.C1CommandLink24, Me.C1CommandLink25})
        Me.C1CommandMenu6.Name = "C1CommandMenu6"
        Me.C1CommandMenu6.ShortcutText = ""
        Me.C1CommandMenu6.Text = "&Edit"
        '
        'C1CommandLink26
        '
        Me.C1CommandLink26.Command = Me.C1Command15
        '
        'C1Command15
        '
        Me.C1Command15.ImageIndex = 29
        Me.C1Command15.Name = "C1Command15"
        Me.C1Command15.Shortcut = System.Windows.Forms.Shortcut.Del
        Me.C1Command15.ShortcutText = ""
        Me.C1Command15.Text = "&Delete"
        '
        'C1CommandLink23
        '
        Me.C1CommandLink23.Command = Me.C1Command12
        '
        'C1Command12
        '
        Me.C1Command12.ImageIndex = 7
        Me.C1Command12.Name = "C1Command12"
        Me.C1Command12.Shortcut = System.Windows.Forms.Shortcut.CtrlX
        Me.C1Command12.ShortcutText = ""
        Me.C1Command12.Text = "Cu&t"
        '
        'C1CommandLink24
        '
        Me.C1CommandLink24.Command = Me.C1Command13
        '
        'C1Command13
        '
        Me.C1Command13.ImageIndex = 8
        Me.C1Command13.Name = "C1Command13"
        Me.C1Command13.Shortcut = System.Windows.Forms.Shortcut.CtrlC
        Me.C1Command13.ShortcutText = ""
        Me.C1Command13.Text = "&Copy"
        '
        'C1CommandLink25
        '
        Me.C1CommandLink25.Command = Me.C1Command14
        '
        'C1Command14
        '
        Me.C1Command14.ImageIndex = 9
        Me.C1Command14.Name = "C1Command14"
        Me.C1Command14.Shortcut = System.Windows.Forms.Shortcut.CtrlV
        Me.C1Command14.ShortcutText = ""
        Me.C1Command14.Text = "&Paste"
        '
        'C1CommandMenu8
        '
        Me.C1CommandMenu8.ImageIndex = 13
        Me.C1CommandMenu8.Name = "C1CommandMenu8"
        Me.C1CommandMenu8.ShortcutText = ""
        Me.C1CommandMenu8.Text = "&Go"
        '
        'C1Command18
        '
        Me.C1Command18.ImageIndex = 13
        Me.C1Command18.Name = "C1Command18"
        Me.C1Command18.ShortcutText = ""
        Me.C1Command18.ShowTextAsToolTip = false
        Me.C1Command18.Text = "&Go"
        Me.C1Command18.ToolTipText = "Calculate"
        '
        'C1CommandMenu7
        '
        Me.C1CommandMenu7.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink31})
        Me.C1CommandMenu7.Name = "C1CommandMenu7"
        Me.C1CommandMenu7.ShortcutText = ""
        Me.C1CommandMenu7.Text = "&Calculate"
        '
        'C1CommandLink31
        '
        Me.C1CommandLink31.Command = Me.C1Command18
        '
        'C1CommandMenu5
        '
        Me.C1CommandMenu5.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink32, Me.C1CommandLink53, Me.C1CommandLink18, Me.C1CommandLink21})
        Me.C1CommandMenu5.Name = "C1CommandMenu5"
        Me.C1CommandMenu5.ShortcutText = ""
        Me.C1CommandMenu5.Text = "&Tools"
        '
        'C1CommandLink32
        '
        Me.C1CommandLink32.ButtonLook = CType((C1.Win.C1Command.ButtonLookFlags.Text Or C1.Win.C1Command.ButtonLookFlags.Image),C1.Win.C1Command.ButtonLookFlags)
        Me.C1CommandLink32.Command = Me.C1Command20
        '
        'C1Command20
        '
        Me.C1Command20.Name = "C1Command20"
        Me.C1Command20.ShortcutText = ""
        Me.C1Command20.Text = "&Labels"
        '
        'C1CommandLink53
        '
        Me.C1CommandLink53.Command = Me.C1Command29
        Me.C1CommandLink53.Text = "Sort &toxicity data"
        '
        'C1Command29
        '
        Me.C1Command29.Name = "C1Command29"
        Me.C1Command29.ShortcutText = ""
        Me.C1Command29.Text = "Sort &toxdata"
        '
        'C1CommandLink18
        '
        Me.C1CommandLink18.Command = Me.C1Command28
        '
        'C1Command28
        '
        Me.C1Command28.Name = "C1Command28"
        Me.C1Command28.ShortcutText = ""
        Me.C1Command28.Text = "&Sort labels"
        '
        'C1CommandLink21
        '
        Me.C1CommandLink21.Command = Me.C1Command19
        Me.C1CommandLink21.Delimiter = true
        '
        'C1Command19
        '
        Me.C1Command19.Name = "C1Command19"
        Me.C1Command19.ShortcutText = ""
        Me.C1Command19.Text = "&Preferences"
        '
        'C1ContextMenu1
        '
        Me.C1ContextMenu1.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink6, Me.C1CommandLink9, Me.C1CommandLink12, Me.C1CommandLink27, Me.C1CommandLink35, Me.C1CommandLink7, Me.C1CommandLink52})
        Me.C1ContextMenu1.Name = "C1ContextMenu1"
        Me.C1ContextMenu1.ShortcutText = ""
        '
        'C1CommandLink6
        '
        Me.C1CommandLink6.Command = Me.C1Command6
        '
        'C1Command6
        '
        Me.C1Command6.Name = "C1Command6"
        Me.C1Command6.ShortcutText = ""
        Me.C1Command6.Text = "&Title"
        '
        'C1CommandLink9
        '
        Me.C1CommandLink9.Command = Me.C1Command16
        Me.C1CommandLink9.SortOrder = 1
        '
        'C1Command16
        '
        Me.C1Command16.Name = "C1Command16"
        Me.C1Command16.ShortcutText = ""
        Me.C1Command16.Text = "Title &font"
        '
        'C1CommandLink12
        '
        Me.C1CommandLink12.Command = Me.C1Command21
        Me.C1CommandLink12.SortOrder = 2
        '
        'C1Command21
        '
        Me.C1Command21.Name = "C1Command21"
        Me.C1Command21.ShortcutText = ""
        Me.C1Command21.Text = "&x-axis label"
        '
        'C1CommandLink27
        '
        Me.C1CommandLink27.Command = Me.C1Command22
        Me.C1CommandLink27.SortOrder = 3
        '
        'C1Command22
        '
        Me.C1Command22.Name = "C1Command22"
        Me.C1Command22.ShortcutText = ""
        Me.C1Command22.Text = "&y-axis label"
        '
        'C1CommandLink35
        '
        Me.C1CommandLink35.Command = Me.C1Command24
        Me.C1CommandLink35.SortOrder = 4
        '
        'C1Command24
        '
        Me.C1Command24.Name = "C1Command24"
        Me.C1Command24.ShortcutText = ""
        Me.C1Command24.Text = "Line &color"
        '
        'C1CommandLink7
        '
        Me.C1CommandLink7.Command = Me.C1Command7
        Me.C1CommandLink7.Delimiter = true
        Me.C1CommandLink7.SortOrder = 5
        '
        'C1Command7
        '
        Me.C1Command7.ImageIndex = 8
        Me.C1Command7.Name = "C1Command7"
        Me.C1Command7.ShortcutText = ""
        Me.C1Command7.Text = "&Copy"
        '
        'C1CommandLink52
        '
        Me.C1CommandLink52.Command = Me.C1Command8
        Me.C1CommandLink52.Delimiter = true
        Me.C1CommandLink52.SortOrder = 6
        '
        'C1Command8
        '
        Me.C1Command8.Name = "C1Command8"
        Me.C1Command8.ShortcutText = ""
        Me.C1Command8.Text = "&Axes settings"
        '
        'C1Command23
        '
        Me.C1Command23.Name = "C1Command23"
        Me.C1Command23.ShortcutText = ""
        Me.C1Command23.Text = "&Labels font"
        '
        'C1ContextMenu2
        '
        Me.C1ContextMenu2.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink36, Me.C1CommandLink37, Me.C1CommandLink38, Me.C1CommandLink39, Me.C1CommandLink41, Me.C1CommandLink43, Me.C1CommandLink42})
        Me.C1ContextMenu2.Name = "C1ContextMenu2"
        Me.C1ContextMenu2.ShortcutText = ""
        '
        'C1CommandLink36
        '
        Me.C1CommandLink36.Command = Me.C1Command6
        '
        'C1CommandLink37
        '
        Me.C1CommandLink37.Command = Me.C1Command16
        Me.C1CommandLink37.SortOrder = 1
        '
        'C1CommandLink38
        '
        Me.C1CommandLink38.Command = Me.C1Command21
        Me.C1CommandLink38.SortOrder = 2
        '
        'C1CommandLink39
        '
        Me.C1CommandLink39.Command = Me.C1Command22
        Me.C1CommandLink39.SortOrder = 3
        '
        'C1CommandLink41
        '
        Me.C1CommandLink41.Command = Me.C1Command24
        Me.C1CommandLink41.SortOrder = 4
        '
        'C1CommandLink43
        '
        Me.C1CommandLink43.Command = Me.C1Command25
        Me.C1CommandLink43.SortOrder = 5
        '
        'C1Command25
        '
        Me.C1Command25.Name = "C1Command25"
        Me.C1Command25.ShortcutText = ""
        Me.C1Command25.Text = "&Bar color"
        '
        'C1CommandLink42
        '
        Me.C1CommandLink42.Command = Me.C1Command7
        Me.C1CommandLink42.Delimiter = true
        Me.C1CommandLink42.SortOrder = 6
        '
        'C1ContextMenu3
        '
        Me.C1ContextMenu3.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink44, Me.C1CommandLink45, Me.C1CommandLink46, Me.C1CommandLink47, Me.C1CommandLink49, Me.C1CommandLink51, Me.C1CommandLink50, Me.C1CommandLink14})
        Me.C1ContextMenu3.Name = "C1ContextMenu3"
        Me.C1ContextMenu3.ShortcutText = ""
        '
        'C1CommandLink44
        '
        Me.C1CommandLink44.Command = Me.C1Command6
        '
        'C1CommandLink45
        '
        Me.C1CommandLink45.Command = Me.C1Command16
        Me.C1CommandLink45.SortOrder = 1
        '
        'C1CommandLink46
        '
        Me.C1CommandLink46.Command = Me.C1Command21
        Me.C1CommandLink46.SortOrder = 2
        '
        'C1CommandLink47
        '
        Me.C1CommandLink47.Command = Me.C1Command22
        Me.C1CommandLink47.SortOrder = 3
        '
        'C1CommandLink49
        '
        Me.C1CommandLink49.Command = Me.C1Command24
        Me.C1CommandLink49.SortOrder = 4
        '
        'C1CommandLink51
        '
        Me.C1CommandLink51.Command = Me.C1Command26
        Me.C1CommandLink51.SortOrder = 5
        '
        'C1Command26
        '
        Me.C1Command26.CheckAutoToggle = true
        Me.C1Command26.Checked = true
        Me.C1Command26.Name = "C1Command26"
        Me.C1Command26.ShortcutText = ""
        Me.C1Command26.Text = "&Show legend"
        '
        'C1CommandLink50
        '
        Me.C1CommandLink50.Command = Me.C1Command7
        Me.C1CommandLink50.Delimiter = true
        Me.C1CommandLink50.SortOrder = 6
        '
        'C1CommandLink14
        '
        Me.C1CommandLink14.Command = Me.C1Command8
        Me.C1CommandLink14.Delimiter = true
        Me.C1CommandLink14.SortOrder = 7
        '
        'C1Command27
        '
        Me.C1Command27.Name = "C1Command27"
        Me.C1Command27.ShortcutText = ""
        Me.C1Command27.Text = "&Axes settings"
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"),System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Magenta
        Me.ImageList2.Images.SetKeyName(0, "")
        Me.ImageList2.Images.SetKeyName(1, "")
        Me.ImageList2.Images.SetKeyName(2, "")
        Me.ImageList2.Images.SetKeyName(3, "")
        Me.ImageList2.Images.SetKeyName(4, "")
        Me.ImageList2.Images.SetKeyName(5, "")
        Me.ImageList2.Images.SetKeyName(6, "")
        Me.ImageList2.Images.SetKeyName(7, "")
        Me.ImageList2.Images.SetKeyName(8, "")
        Me.ImageList2.Images.SetKeyName(9, "")
        Me.ImageList2.Images.SetKeyName(10, "")
        Me.ImageList2.Images.SetKeyName(11, "")
        Me.ImageList2.Images.SetKeyName(12, "")
        Me.ImageList2.Images.SetKeyName(13, "")
        Me.ImageList2.Images.SetKeyName(14, "")
        Me.ImageList2.Images.SetKeyName(15, "")
        Me.ImageList2.Images.SetKeyName(16, "")
        Me.ImageList2.Images.SetKeyName(17, "")
        Me.ImageList2.Images.SetKeyName(18, "")
        Me.ImageList2.Images.SetKeyName(19, "")
        Me.ImageList2.Images.SetKeyName(20, "")
        Me.ImageList2.Images.SetKeyName(21, "")
        Me.ImageList2.Images.SetKeyName(22, "")
        Me.ImageList2.Images.SetKeyName(23, "")
        Me.ImageList2.Images.SetKeyName(24, "")
        Me.ImageList2.Images.SetKeyName(25, "")
        Me.ImageList2.Images.SetKeyName(26, "")
        Me.ImageList2.Images.SetKeyName(27, "")
        Me.ImageList2.Images.SetKeyName(28, "")
        Me.ImageList2.Images.SetKeyName(29, "")
        Me.ImageList2.Images.SetKeyName(30, "")
        Me.ImageList2.Images.SetKeyName(31, "")
        Me.ImageList2.Images.SetKeyName(32, "")
        Me.ImageList2.Images.SetKeyName(33, "")
        Me.ImageList2.Images.SetKeyName(34, "")
        Me.ImageList2.Images.SetKeyName(35, "")
        '
        'C1Chart2
        '
        Me.C1Chart2.BackColor = System.Drawing.Color.White
        Me.C1CommandHolder1.SetC1ContextMenu(Me.C1Chart2, Me.C1ContextMenu3)
        Me.C1Chart2.Location = New System.Drawing.Point(8, 40)
        Me.C1Chart2.Name = "C1Chart2"
        Me.C1Chart2.PropBag = resources.GetString("C1Chart2.PropBag")
        Me.C1Chart2.Size = New System.Drawing.Size(648, 550)
        Me.C1Chart2.TabIndex = 0
        '
        'C1Chart3
        '
        Me.C1Chart3.BackColor = System.Drawing.Color.White
        Me.C1CommandHolder1.SetC1ContextMenu(Me.C1Chart3, Me.C1ContextMenu2)
        Me.C1Chart3.Location = New System.Drawing.Point(16, 40)
        Me.C1Chart3.Name = "C1Chart3"
        Me.C1Chart3.PropBag = resources.GetString("C1Chart3.PropBag")
        Me.C1Chart3.Size = New System.Drawing.Size(640, 550)
        Me.C1Chart3.TabIndex = 4
        '
        'C1Chart4
        '
        Me.C1Chart4.BackColor = System.Drawing.Color.White
        Me.C1CommandHolder1.SetC1ContextMenu(Me.C1Chart4, Me.C1ContextMenu1)
        Me.C1Chart4.Location = New System.Drawing.Point(8, 40)
        Me.C1Chart4.Name = "C1Chart4"
        Me.C1Chart4.PropBag = resources.GetString("C1Chart4.PropBag")
        Me.C1Chart4.Size = New System.Drawing.Size(648, 552)
        Me.C1Chart4.TabIndex = 5
        '
        'C1CommandLink1
        '
        Me.C1CommandLink1.Command = Me.C1CommandMenu1
        '
        'C1CommandLink22
        '
        Me.C1CommandLink22.Command = Me.C1CommandMenu6
        '
        'C1CommandLink29
        '
        Me.C1CommandLink29.Command = Me.C1CommandMenu7
        '
        'C1CommandLink11
        '
        Me.C1CommandLink11.Command = Me.C1CommandMenu3
        '
        'C1CommandLink20
        '
        Me.C1CommandLink20.Command = Me.C1CommandMenu5
        '
        'C1CommandLink15
        '
        Me.C1CommandLink15.Command = Me.C1CommandMenu4
        '
        'C1ToolBar1
        '
        Me.C1ToolBar1.AccessibleName = "Tool Bar"
        Me.C1ToolBar1.AutoSize = false
        Me.C1ToolBar1.BackColor = System.Drawing.Color.Gainsboro
        Me.C1ToolBar1.CommandHolder = Me.C1CommandHolder1
        Me.C1ToolBar1.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink2, Me.C1CommandLink8, Me.C1CommandLink10, Me.C1CommandLink19, Me.C1CommandLink30})
        Me.C1ToolBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1ToolBar1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.C1ToolBar1.Location = New System.Drawing.Point(0, 21)
        Me.C1ToolBar1.Movable = false
        Me.C1ToolBar1.Name = "C1ToolBar1"
        Me.C1ToolBar1.Size = New System.Drawing.Size(1016, 24)
        Me.C1ToolBar1.Text = "C1ToolBar1"
        Me.C1ToolBar1.VisualStyle = C1.Win.C1Command.VisualStyle.Custom
        '
        'C1CommandLink2
        '
        Me.C1CommandLink2.Command = Me.C1Command1
        '
        'C1CommandLink8
        '
        Me.C1CommandLink8.Command = Me.C1Command2
        '
        'C1CommandLink10
        '
        Me.C1CommandLink10.Command = Me.C1Command3
        '
        'C1CommandLink19
        '
        Me.C1CommandLink19.Command = Me.C1Command9
        '
        'C1CommandLink30
        '
        Me.C1CommandLink30.Command = Me.C1Command18
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.TreeView1)
        Me.Panel1.Location = New System.Drawing.Point(0, 48)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(312, 635)
        Me.Panel1.TabIndex = 7
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.C1Chart1)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Location = New System.Drawing.Point(8, 280)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(296, 411)
        Me.Panel3.TabIndex = 1
        '
        'C1Chart1
        '
        Me.C1Chart1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.C1Chart1.BackColor = System.Drawing.Color.White
        Me.C1Chart1.Location = New System.Drawing.Point(0, 32)
        Me.C1Chart1.Name = "C1Chart1"
        Me.C1Chart1.PropBag = resources.GetString("C1Chart1.PropBag")
        Me.C1Chart1.Size = New System.Drawing.Size(288, 314)
        Me.C1Chart1.TabIndex = 0
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label16.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label16.Location = New System.Drawing.Point(8, 8)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(184, 23)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "Toxicity data preview:"
        '
        'TreeView1
        '
        Me.TreeView1.BackColor = System.Drawing.Color.White
        Me.TreeView1.HideSelection = false
        Me.TreeView1.ImageIndex = 0
        Me.TreeView1.ImageList = Me.ImageList2
        Me.TreeView1.Location = New System.Drawing.Point(8, 8)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.SelectedImageIndex = 0
        Me.TreeView1.Size = New System.Drawing.Size(296, 264)
        Me.TreeView1.TabIndex = 0
        '
        'pnl_inptox
        '
        Me.pnl_inptox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.pnl_inptox.AutoScroll = true
        Me.pnl_inptox.BackColor = System.Drawing.Color.White
        Me.pnl_inptox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnl_inptox.Controls.Add(Me.Button2)
        Me.pnl_inptox.Controls.Add(Me.Button1)
        Me.pnl_inptox.Controls.Add(Me.Label43)
        Me.pnl_inptox.Controls.Add(Me.GroupBox4)
        Me.pnl_inptox.Controls.Add(Me.Label12)
        Me.pnl_inptox.Controls.Add(Me.Label11)
        Me.pnl_inptox.Controls.Add(Me.Label4)
        Me.pnl_inptox.Controls.Add(Me.fg_inputtoxdata)
        Me.pnl_inptox.Controls.Add(Me.GroupBox5)
        Me.pnl_inptox.Controls.Add(Me.TextBox3)
        Me.pnl_inptox.Location = New System.Drawing.Point(318, 55)
        Me.pnl_inptox.Name = "pnl_inptox"
        Me.pnl_inptox.Size = New System.Drawing.Size(695, 625)
        Me.pnl_inptox.TabIndex = 13
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(256, 8)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(96, 16)
        Me.Button2.TabIndex = 16
        Me.Button2.Text = "Button2"
        Me.Button2.Visible = false
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Location = New System.Drawing.Point(544, 552)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 15
        Me.Button1.Text = "De-activate"
        Me.Button1.UseVisualStyleBackColor = false
        Me.Button1.Visible = false
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Brown
        Me.Label43.Location = New System.Drawing.Point(376, 528)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(232, 23)
        Me.Label43.TabIndex = 13
        Me.Label43.Text = "Active label collection:"
        Me.ToolTip1.SetToolTip(Me.Label43, "Enter standard deviation for use with the small sample approach")
        Me.Label43.Visible = false
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.ComboBox2)
        Me.GroupBox4.Controls.Add(Me.ComboBox1)
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.SteelBlue
        Me.GroupBox4.Location = New System.Drawing.Point(376, 184)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(272, 152)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = false
        Me.GroupBox4.Text = "Specifics"
        '
        'Label15
        '
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(8, 24)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(240, 32)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "Enter custom values, or make a choice from the lists"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(40, 112)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(48, 23)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "Type:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(48, 72)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(40, 23)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Unit:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox2
        '
        Me.ComboBox2.BackColor = System.Drawing.Color.White
        Me.ComboBox2.Items.AddRange(New Object() {"EC50", "NOEC", "EC10"})
        Me.ComboBox2.Location = New System.Drawing.Point(96, 112)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(120, 24)
        Me.ComboBox2.TabIndex = 1
        Me.ComboBox2.Text = "Enter a type"
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.Color.White
        Me.ComboBox1.Items.AddRange(New Object() {"mg/l", "ug/l", "g/l", "mg/kg"})
        Me.ComboBox1.Location = New System.Drawing.Point(96, 72)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(120, 24)
        Me.ComboBox1.TabIndex = 0
        Me.ComboBox1.Text = "Enter a unit"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label12.Location = New System.Drawing.Point(376, 112)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(272, 48)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Hint: the maximum number of toxicity data can be changed in the preferences."
        Me.Label12.Visible = false
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label11.Location = New System.Drawing.Point(376, 32)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(280, 80)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Enter non-transformed toxicity data in the first column. The second column can be"& _ 
    " used optionally to assign labels to the data. A maximum of 20 different labels "& _ 
    "can be used."
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label4.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label4.Location = New System.Drawing.Point(8, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(168, 23)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Input toxicity data"
        '
        'fg_inputtoxdata
        '
        Me.fg_inputtoxdata.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.fg_inputtoxdata.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.fg_inputtoxdata.BackColor = System.Drawing.Color.White
        Me.fg_inputtoxdata.ColumnInfo = resources.GetString("fg_inputtoxdata.ColumnInfo")
        Me.fg_inputtoxdata.DataMember = "Table1"
        Me.fg_inputtoxdata.DataSource = Me.Projdat
        Me.fg_inputtoxdata.ExtendLastCol = true
        Me.fg_inputtoxdata.Font = New System.Drawing.Font("Tahoma", 10!)
        Me.fg_inputtoxdata.Location = New System.Drawing.Point(8, 32)
        Me.fg_inputtoxdata.Name = "fg_inputtoxdata"
        Me.fg_inputtoxdata.Rows.Count = 1
        Me.fg_inputtoxdata.ShowErrors = true
        Me.fg_inputtoxdata.Size = New System.Drawing.Size(352, 631)
        Me.fg_inputtoxdata.StyleInfo = resources.GetString("fg_inputtoxdata.StyleInfo")
        Me.fg_inputtoxdata.TabIndex = 0
        Me.fg_inputtoxdata.UseCompatibleTextRendering = true
        '
        'Projdat
        '
        Me.Projdat.DataSetName = "NewDataSet"
        Me.Projdat.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1, Me.DataTable3, Me.DataTable5, Me.DataTable6})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3})
        Me.DataTable1.TableName = "Table1"
        '
        'DataColumn1
        '
        Me.DataColumn1.Caption = "Column1"
        Me.DataColumn1.ColumnName = "Column1"
        Me.DataColumn1.DataType = GetType(Short)
        Me.DataColumn1.ReadOnly = true
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "Column2"
        Me.DataColumn2.DataType = GetType(Double)
        '
        'DataColumn3
        '
        Me.DataColumn3.Caption = "Column3"
        Me.DataColumn3.ColumnName = "Column3"
        '
        'DataTable3
        '
        Me.DataTable3.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn6, Me.DataColumn7})
        Me.DataTable3.TableName = "Table2"
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "Column1"
        Me.DataColumn6.DataType = GetType(Short)
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "Column2"
        Me.DataColumn7.DataType = GetType(Double)
        '
        'DataTable5
        '
        Me.DataTable5.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn14, Me.DataColumn15, Me.DataColumn16, Me.DataColumn17})
        Me.DataTable5.TableName = "Labels"
        '
        'DataColumn14
        '
        Me.DataColumn14.ColumnName = "Row"
        Me.DataColumn14.DataType = GetType(Short)
        '
        'DataColumn15
        '
        Me.DataColumn15.ColumnName = "Label"
        '
        'DataColumn16
        '
        Me.DataColumn16.ColumnName = "Color"
        '
        'DataColumn17
        '
        Me.DataColumn17.ColumnName = "Symbol"
        '
        'DataTable6
        '
        Me.DataTable6.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn18, Me.DataColumn19})
        Me.DataTable6.TableName = "Settings"
        '
        'DataColumn18
        '
        Me.DataColumn18.ColumnName = "Setting"
        '
        'DataColumn19
        '
        Me.DataColumn19.ColumnName = "Value"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.ComboBox5)
        Me.GroupBox5.Controls.Add(Me.Label39)
        Me.GroupBox5.Controls.Add(Me.TextBox7)
        Me.GroupBox5.Controls.Add(Me.PictureBox1)
        Me.GroupBox5.Controls.Add(Me.Label18)
        Me.GroupBox5.Controls.Add(Me.CheckBox1)
        Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.SteelBlue
        Me.GroupBox5.Location = New System.Drawing.Point(376, 352)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(272, 160)
        Me.GroupBox5.TabIndex = 5
        Me.GroupBox5.TabStop = false
        Me.GroupBox5.Text = "Small sample"
        '
        'ComboBox5
        '
        Me.ComboBox5.BackColor = System.Drawing.Color.White
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.Enabled = false
        Me.ComboBox5.Font = New System.Drawing.Font("Tahoma", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ComboBox5.Items.AddRange(New Object() {"-", "Pesticides: 55 LD50's for birds", "Carbamates: 9 LD50's for birds", "Organophosphates: 28 LD50's for birds", "Pesticides: 69 LD50's for mammals", "Carbamates: 13 LD50's for mammals", "Organophosphates: 23 LD50's for mammals"})
        Me.ComboBox5.Location = New System.Drawing.Point(16, 96)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(240, 21)
        Me.ComboBox5.TabIndex = 13
        '
        'Label39
        '
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(16, 72)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(232, 23)
        Me.Label39.TabIndex = 12
        Me.Label39.Text = "Pre-defined standard deviations:"
        Me.ToolTip1.SetToolTip(Me.Label39, "Enter standard deviation for use with the small sample approach")
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.Color.White
        Me.TextBox7.Enabled = false
        Me.TextBox7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TextBox7.Location = New System.Drawing.Point(158, 126)
        Me.TextBox7.MaxLength = 20
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(96, 24)
        Me.TextBox7.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.TextBox7, "Enter standard deviation for use with the small sample approach")
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"),System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(205, 32)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(40, 40)
        Me.PictureBox1.TabIndex = 10
        Me.PictureBox1.TabStop = false
        Me.PictureBox1.Visible = false
        '
        'Label18
        '
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(16, 128)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(152, 23)
        Me.Label18.TabIndex = 8
        Me.Label18.Text = "Standard deviation:"
        Me.ToolTip1.SetToolTip(Me.Label18, "Enter standard deviation for use with the small sample approach")
        '
        'CheckBox1
        '
        Me.CheckBox1.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CheckBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox1.Location = New System.Drawing.Point(16, 32)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(192, 24)
        Me.CheckBox1.TabIndex = 6
        Me.CheckBox1.Text = "Use small sample method"
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.White
        Me.TextBox3.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TextBox3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TextBox3.Location = New System.Drawing.Point(376, 552)
        Me.TextBox3.MaxLength = 20
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = true
        Me.TextBox3.Size = New System.Drawing.Size(152, 24)
        Me.TextBox3.TabIndex = 14
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox3, "Enter standard deviation for use with the small sample approach")
        Me.TextBox3.Visible = false
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Panel4.AutoScroll = true
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.GroupBox2)
        Me.Panel4.Controls.Add(Me.GroupBox1)
        Me.Panel4.Location = New System.Drawing.Point(318, 55)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(695, 625)
        Me.Panel4.TabIndex = 15
        Me.Panel4.Visible = false
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.C1FlexGrid13)
        Me.GroupBox2.Controls.Add(Me.n_ad_exp)
        Me.GroupBox2.Controls.Add(Me.stat_ad_exp)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.Label33)
        Me.GroupBox2.Controls.Add(Me.Label31)
        Me.GroupBox2.Controls.Add(Me.Label38)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.SteelBlue
        Me.GroupBox2.Location = New System.Drawing.Point(10, 560)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(600, 208)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = false
        Me.GroupBox2.Text = "Exposure data"
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label34.Location = New System.Drawing.Point(16, 32)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(312, 23)
        Me.Label34.TabIndex = 14
        Me.Label34.Text = "Anderson-Darling test for normality"
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label30.Location = New System.Drawing.Point(36, -51)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(312, 51)
        Me.Label30.TabIndex = 13
        Me.Label30.Text = "Anderson-Darling test for normality"
        '
        'C1FlexGrid13
        '
        Me.C1FlexGrid13.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGrid13.AllowEditing = false
        Me.C1FlexGrid13.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.C1FlexGrid13.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.C1FlexGrid13.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid13.ColumnInfo = resources.GetString("C1FlexGrid13.ColumnInfo")
        Me.C1FlexGrid13.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.C1FlexGrid13.Location = New System.Drawing.Point(16, 56)
        Me.C1FlexGrid13.Name = "C1FlexGrid13"
        Me.C1FlexGrid13.Rows.Count = 5
        Me.C1FlexGrid13.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.C1FlexGrid13.Size = New System.Drawing.Size(335, 120)
        Me.C1FlexGrid13.StyleInfo = resources.GetString("C1FlexGrid13.StyleInfo")
        Me.C1FlexGrid13.TabIndex = 11
        Me.C1FlexGrid13.UseCompatibleTextRendering = true
        '
        'n_ad_exp
        '
        Me.n_ad_exp.BackColor = System.Drawing.Color.Beige
        Me.n_ad_exp.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.n_ad_exp.ForeColor = System.Drawing.SystemColors.InfoText
        Me.n_ad_exp.Location = New System.Drawing.Point(480, 112)
        Me.n_ad_exp.Name = "n_ad_exp"
        Me.n_ad_exp.ReadOnly = true
        Me.n_ad_exp.Size = New System.Drawing.Size(72, 24)
        Me.n_ad_exp.TabIndex = 10
        Me.n_ad_exp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'stat_ad_exp
        '
        Me.stat_ad_exp.BackColor = System.Drawing.Color.Beige
        Me.stat_ad_exp.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.stat_ad_exp.ForeColor = System.Drawing.SystemColors.InfoText
        Me.stat_ad_exp.Location = New System.Drawing.Point(480, 88)
        Me.stat_ad_exp.Name = "stat_ad_exp"
        Me.stat_ad_exp.ReadOnly = true
        Me.stat_ad_exp.Size = New System.Drawing.Size(72, 24)
        Me.stat_ad_exp.TabIndex = 9
        Me.stat_ad_exp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label32.Location = New System.Drawing.Point(360, 112)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(112, 23)
        Me.Label32.TabIndex = 8
        Me.Label32.Text = "n:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label33.Location = New System.Drawing.Point(360, 88)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(112, 23)
        Me.Label33.TabIndex = 7
        Me.Label33.Text = "AD Statistic:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Firebrick
        Me.Label31.Location = New System.Drawing.Point(16, 177)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(360, 23)
        Me.Label31.TabIndex = 12
        Me.Label31.Text = "Note: below n=8, this test may not perform well."
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label38.Location = New System.Drawing.Point(312, 56)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(256, 120)
        Me.Label38.TabIndex = 15
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.C1FlexGrid3)
        Me.GroupBox1.Controls.Add(Me.n_ad)
        Me.GroupBox1.Controls.Add(Me.stat_ad)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.n_ks)
        Me.GroupBox1.Controls.Add(Me.C1FlexGrid5)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.stat_ks)
        Me.GroupBox1.Controls.Add(Me.stat_cm)
        Me.GroupBox1.Controls.Add(Me.n_cm)
        Me.GroupBox1.Controls.Add(Me.C1FlexGrid6)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label35)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.GroupBox1.Location = New System.Drawing.Point(10, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(600, 545)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = false
        Me.GroupBox1.Text = "Toxicity data"
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Firebrick
        Me.Label29.Location = New System.Drawing.Point(16, 519)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(360, 23)
        Me.Label29.TabIndex = 9
        Me.Label29.Text = "Note: below n=20, this test may not perform well."
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label8.Location = New System.Drawing.Point(16, 374)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(312, 23)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Cramer von Mises test for normality"
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label28.Location = New System.Drawing.Point(16, 203)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(312, 23)
        Me.Label28.TabIndex = 7
        Me.Label28.Text = "Kolmogorov-Smirnov test for normality"
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label27.Location = New System.Drawing.Point(16, 32)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(312, 23)
        Me.Label27.TabIndex = 6
        Me.Label27.Text = "Anderson-Darling test for normality"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Firebrick
        Me.Label3.Location = New System.Drawing.Point(16, 177)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(360, 23)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Note: below n=8, this test may not perform well."
        '
        'C1FlexGrid3
        '
        Me.C1FlexGrid3.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGrid3.AllowEditing = false
        Me.C1FlexGrid3.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.C1FlexGrid3.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.C1FlexGrid3.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid3.ColumnInfo = resources.GetString("C1FlexGrid3.ColumnInfo")
        Me.C1FlexGrid3.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.C1FlexGrid3.Location = New System.Drawing.Point(16, 56)
        Me.C1FlexGrid3.Name = "C1FlexGrid3"
        Me.C1FlexGrid3.Rows.Count = 5
        Me.C1FlexGrid3.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.C1FlexGrid3.Size = New System.Drawing.Size(335, 120)
        Me.C1FlexGrid3.StyleInfo = resources.GetString("C1FlexGrid3.StyleInfo")
        Me.C1FlexGrid3.TabIndex = 4
        Me.C1FlexGrid3.UseCompatibleTextRendering = true
        '
        'n_ad
        '
        Me.n_ad.BackColor = System.Drawing.Color.Beige
        Me.n_ad.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.n_ad.ForeColor = System.Drawing.SystemColors.InfoText
        Me.n_ad.Location = New System.Drawing.Point(472, 112)
        Me.n_ad.Name = "n_ad"
        Me.n_ad.ReadOnly = true
        Me.n_ad.Size = New System.Drawing.Size(72, 24)
        Me.n_ad.TabIndex = 3
        Me.n_ad.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'stat_ad
        '
        Me.stat_ad.BackColor = System.Drawing.Color.Beige
        Me.stat_ad.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.stat_ad.ForeColor = System.Drawing.SystemColors.InfoText
        Me.stat_ad.Location = New System.Drawing.Point(472, 88)
        Me.stat_ad.Name = "stat_ad"
        Me.stat_ad.ReadOnly = true
        Me.stat_ad.Size = New System.Drawing.Size(72, 24)
        Me.stat_ad.TabIndex = 2
        Me.stat_ad.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.Location = New System.Drawing.Point(352, 112)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 23)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "n:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Location = New System.Drawing.Point(352, 88)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "AD Statistic:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label6.Location = New System.Drawing.Point(352, 283)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(112, 23)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "n:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'n_ks
        '
        Me.n_ks.BackColor = System.Drawing.Color.Beige
        Me.n_ks.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.n_ks.ForeColor = System.Drawing.SystemColors.InfoText
        Me.n_ks.Location = New System.Drawing.Point(472, 283)
        Me.n_ks.Name = "n_ks"
        Me.n_ks.ReadOnly = true
        Me.n_ks.Size = New System.Drawing.Size(72, 24)
        Me.n_ks.TabIndex = 3
        Me.n_ks.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'C1FlexGrid5
        '
        Me.C1FlexGrid5.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGrid5.AllowEditing = false
        Me.C1FlexGrid5.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.C1FlexGrid5.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.C1FlexGrid5.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid5.ColumnInfo = resources.GetString("C1FlexGrid5.ColumnInfo")
        Me.C1FlexGrid5.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.C1FlexGrid5.Location = New System.Drawing.Point(16, 227)
        Me.C1FlexGrid5.Name = "C1FlexGrid5"
        Me.C1FlexGrid5.Rows.Count = 5
        Me.C1FlexGrid5.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.C1FlexGrid5.Size = New System.Drawing.Size(335, 120)
        Me.C1FlexGrid5.StyleInfo = resources.GetString("C1FlexGrid5.StyleInfo")
        Me.C1FlexGrid5.TabIndex = 4
        Me.C1FlexGrid5.UseCompatibleTextRendering = true
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label7.Location = New System.Drawing.Point(352, 259)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 23)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "KS Statistic:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Firebrick
        Me.Label5.Location = New System.Drawing.Point(16, 348)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(360, 23)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Note: below n=20, this test may not perform well."
        '
        'stat_ks
        '
        Me.stat_ks.BackColor = System.Drawing.Color.Beige
        Me.stat_ks.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.stat_ks.ForeColor = System.Drawing.SystemColors.InfoText
        Me.stat_ks.Location = New System.Drawing.Point(472, 259)
        Me.stat_ks.Name = "stat_ks"
        Me.stat_ks.ReadOnly = true
        Me.stat_ks.Size = New System.Drawing.Size(72, 24)
        Me.stat_ks.TabIndex = 2
        Me.stat_ks.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'stat_cm
        '
        Me.stat_cm.BackColor = System.Drawing.Color.Beige
        Me.stat_cm.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.stat_cm.ForeColor = System.Drawing.SystemColors.InfoText
        Me.stat_cm.Location = New System.Drawing.Point(472, 430)
        Me.stat_cm.Name = "stat_cm"
        Me.stat_cm.ReadOnly = true
        Me.stat_cm.Size = New System.Drawing.Size(72, 24)
        Me.stat_cm.TabIndex = 2
        Me.stat_cm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'n_cm
        '
        Me.n_cm.BackColor = System.Drawing.Color.Beige
        Me.n_cm.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.n_cm.ForeColor = System.Drawing.SystemColors.InfoText
        Me.n_cm.Location = New System.Drawing.Point(472, 454)
        Me.n_cm.Name = "n_cm"
        Me.n_cm.ReadOnly = true
        Me.n_cm.Size = New System.Drawing.Size(72, 24)
        Me.n_cm.TabIndex = 3
        Me.n_cm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'C1FlexGrid6
        '
        Me.C1FlexGrid6.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGrid6.AllowEditing = false
        Me.C1FlexGrid6.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.C1FlexGrid6.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.C1FlexGrid6.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid6.ColumnInfo = resources.GetString("C1FlexGrid6.ColumnInfo")
        Me.C1FlexGrid6.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.C1FlexGrid6.Location = New System.Drawing.Point(16, 398)
        Me.C1FlexGrid6.Name = "C1FlexGrid6"
        Me.C1FlexGrid6.Rows.Count = 5
        Me.C1FlexGrid6.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.C1FlexGrid6.Size = New System.Drawing.Size(335, 120)
        Me.C1FlexGrid6.StyleInfo = resources.GetString("C1FlexGrid6.StyleInfo")
        Me.C1FlexGrid6.TabIndex = 4
        Me.C1FlexGrid6.UseCompatibleTextRendering = true
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label9.Location = New System.Drawing.Point(352, 454)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(112, 23)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "n:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label10.Location = New System.Drawing.Point(352, 430)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(112, 23)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "CM Statistic:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label35.Location = New System.Drawing.Point(312, 56)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(256, 120)
        Me.Label35.TabIndex = 10
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label36.Location = New System.Drawing.Point(312, 227)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(256, 120)
        Me.Label36.TabIndex = 11
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label37.Location = New System.Drawing.Point(312, 397)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(256, 120)
        Me.Label37.TabIndex = 12
        '
        'pnl_envconc
        '
        Me.pnl_envconc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.pnl_envconc.AutoScroll = true
        Me.pnl_envconc.BackColor = System.Drawing.Color.White
        Me.pnl_envconc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnl_envconc.Controls.Add(Me.GroupBox6)
        Me.pnl_envconc.Controls.Add(Me.Label19)
        Me.pnl_envconc.Controls.Add(Me.Label20)
        Me.pnl_envconc.Controls.Add(Me.Label21)
        Me.pnl_envconc.Controls.Add(Me.fg_expdata)
        Me.pnl_envconc.Controls.Add(Me.GroupBox14)
        Me.pnl_envconc.Location = New System.Drawing.Point(318, 55)
        Me.pnl_envconc.Name = "pnl_envconc"
        Me.pnl_envconc.Size = New System.Drawing.Size(695, 625)
        Me.pnl_envconc.TabIndex = 18
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label22)
        Me.GroupBox6.Controls.Add(Me.Label24)
        Me.GroupBox6.Controls.Add(Me.ComboBox4)
        Me.GroupBox6.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.SteelBlue
        Me.GroupBox6.Location = New System.Drawing.Point(376, 120)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(272, 112)
        Me.GroupBox6.TabIndex = 9
        Me.GroupBox6.TabStop = false
        Me.GroupBox6.Text = "Specifics"
        '
        'Label22
        '
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(8, 24)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(240, 32)
        Me.Label22.TabIndex = 4
        Me.Label22.Text = "Enter custom values, or make a choice from the list"
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(48, 72)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(40, 23)
        Me.Label24.TabIndex = 2
        Me.Label24.Text = "Unit:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox4
        '
        Me.ComboBox4.BackColor = System.Drawing.Color.White
        Me.ComboBox4.Items.AddRange(New Object() {"mg/l", "ug/l", "g/l", "mg/kg"})
        Me.ComboBox4.Location = New System.Drawing.Point(96, 72)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(120, 24)
        Me.ComboBox4.TabIndex = 0
        Me.ComboBox4.Text = "Enter a unit"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label19.Location = New System.Drawing.Point(376, 56)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(272, 48)
        Me.Label19.TabIndex = 8
        Me.Label19.Text = "Hint: the maximum number of EC data can be changed in the preferences."
        Me.Label19.Visible = false
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label20.Location = New System.Drawing.Point(376, 32)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(280, 24)
        Me.Label20.TabIndex = 7
        Me.Label20.Text = "Enter non-transformed exposure values."
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label21.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label21.Location = New System.Drawing.Point(8, 8)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(392, 23)
        Me.Label21.TabIndex = 6
        Me.Label21.Text = "Input environmental concentrations"
        '
        'fg_expdata
        '
        Me.fg_expdata.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.fg_expdata.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.fg_expdata.BackColor = System.Drawing.Color.White
        Me.fg_expdata.ColumnInfo = resources.GetString("fg_expdata.ColumnInfo")
        Me.fg_expdata.DataMember = "Table2"
        Me.fg_expdata.DataSource = Me.Projdat
        Me.fg_expdata.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.fg_expdata.Location = New System.Drawing.Point(8, 32)
        Me.fg_expdata.Name = "fg_expdata"
        Me.fg_expdata.Rows.Count = 1
        Me.fg_expdata.Size = New System.Drawing.Size(352, 644)
        Me.fg_expdata.StyleInfo = resources.GetString("fg_expdata.StyleInfo")
        Me.fg_expdata.TabIndex = 5
        Me.fg_expdata.UseCompatibleTextRendering = true
        '
        'GroupBox14
        '
        Me.GroupBox14.BackColor = System.Drawing.Color.White
        Me.GroupBox14.Controls.Add(Me.Label40)
        Me.GroupBox14.Controls.Add(Me.TextBox1)
        Me.GroupBox14.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox14.ForeColor = System.Drawing.Color.SteelBlue
        Me.GroupBox14.Location = New System.Drawing.Point(376, 257)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(272, 72)
        Me.GroupBox14.TabIndex = 10
        Me.GroupBox14.TabStop = false
        Me.GroupBox14.Text = "Single PEC"
        '
        'Label40
        '
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(8, 32)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(136, 23)
        Me.Label40.TabIndex = 1
        Me.Label40.Text = "Enter a single PEC:"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TextBox1.Location = New System.Drawing.Point(144, 30)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(120, 24)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.TabStop = false
        '
        'Timer1
        '
        Me.Timer1.Enabled = true
        Me.Timer1.Interval = 3000
        Me.Timer1.SynchronizingObject = Me
        '
        'Calcdat
        '
        Me.Calcdat.DataSetName = "NewDataSet"
        Me.Calcdat.Locale = New System.Globalization.CultureInfo("nl-NL")
        Me.Calcdat.Tables.AddRange(New System.Data.DataTable() {Me.DataTable2, Me.tbl_JPC, Me.GOF_tox, Me.DataTable4})
        '
        'DataTable2
        '
        Me.DataTable2.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn4, Me.DataColumn5})
        Me.DataTable2.TableName = "SSD"
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "xvals"
        Me.DataColumn4.DataType = GetType(Double)
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "yvals"
        Me.DataColumn5.DataType = GetType(Double)
        '
        'tbl_JPC
        '
        Me.tbl_JPC.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn8, Me.DataColumn9})
        Me.tbl_JPC.TableName = "JPC"
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = "xvals"
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "yvals"
        '
        'GOF_tox
        '
        Me.GOF_tox.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn10, Me.DataColumn11, Me.DataColumn12})
        Me.GOF_tox.TableName = "GOF_tox"
        '
        'DataColumn10
        '
        Me.DataColumn10.ColumnName = "AD"
        Me.DataColumn10.DataType = GetType(Double)
        '
        'DataColumn11
        '
        Me.DataColumn11.ColumnName = "KS"
        Me.DataColumn11.DataType = GetType(Double)
        '
        'DataColumn12
        '
        Me.DataColumn12.ColumnName = "CM"
        Me.DataColumn12.DataType = GetType(Double)
        '
        'DataTable4
        '
        Me.DataTable4.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn13})
        Me.DataTable4.TableName = "GOF_exp"
        '
        'DataColumn13
        '
        Me.DataColumn13.ColumnName = "AD"
        Me.DataColumn13.DataType = GetType(Double)
        '
        'Panel6
        '
        Me.Panel6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Panel6.AutoScroll = true
        Me.Panel6.BackColor = System.Drawing.Color.White
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Controls.Add(Me.Label17)
        Me.Panel6.Controls.Add(Me.C1Chart2)
        Me.Panel6.Location = New System.Drawing.Point(318, 55)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(695, 625)
        Me.Panel6.TabIndex = 21
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label17.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label17.Location = New System.Drawing.Point(16, 8)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(168, 23)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "SSD graph"
        '
        'ToolTip1
        '
        Me.ToolTip1.ShowAlways = true
        '
        'pnl_stats
        '
        Me.pnl_stats.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.pnl_stats.AutoScroll = true
        Me.pnl_stats.AutoScrollMargin = New System.Drawing.Size(50, 50)
        Me.pnl_stats.BackColor = System.Drawing.Color.White
        Me.pnl_stats.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnl_stats.Controls.Add(Me.GroupBox9)
        Me.pnl_stats.Controls.Add(Me.GroupBox8)
        Me.pnl_stats.Controls.Add(Me.GroupBox10)
        Me.pnl_stats.Controls.Add(Me.GroupBox11)
        Me.pnl_stats.Controls.Add(Me.GroupBox7)
        Me.pnl_stats.Location = New System.Drawing.Point(318, 55)
        Me.pnl_stats.Name = "pnl_stats"
        Me.pnl_stats.Size = New System.Drawing.Size(695, 625)
        Me.pnl_stats.TabIndex = 24
        '
        'GroupBox9
        '
        Me.GroupBox9.BackColor = System.Drawing.Color.White
        Me.GroupBox9.Controls.Add(Me.C1FlexGrid8)
        Me.GroupBox9.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox9.ForeColor = System.Drawing.Color.SteelBlue
        Me.GroupBox9.Location = New System.Drawing.Point(8, 304)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(648, 129)
        Me.GroupBox9.TabIndex = 6
        Me.GroupBox9.TabStop = false
        Me.GroupBox9.Text = "FA At HC5 results"
        '
        'C1FlexGrid8
        '
        Me.C1FlexGrid8.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGrid8.AllowEditing = false
        Me.C1FlexGrid8.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.C1FlexGrid8.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.C1FlexGrid8.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid8.ColumnInfo = resources.GetString("C1FlexGrid8.ColumnInfo")
        Me.C1FlexGrid8.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.C1FlexGrid8.Location = New System.Drawing.Point(16, 24)
        Me.C1FlexGrid8.Name = "C1FlexGrid8"
        Me.C1FlexGrid8.Rows.Count = 4
        Me.C1FlexGrid8.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.C1FlexGrid8.Size = New System.Drawing.Size(616, 97)
        Me.C1FlexGrid8.StyleInfo = resources.GetString("C1FlexGrid8.StyleInfo")
        Me.C1FlexGrid8.TabIndex = 4
        Me.C1FlexGrid8.UseCompatibleTextRendering = true
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.White
        Me.GroupBox8.Controls.Add(Me.C1FlexGrid2)
        Me.GroupBox8.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox8.ForeColor = System.Drawing.Color.SteelBlue
        Me.GroupBox8.Location = New System.Drawing.Point(8, 144)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(648, 152)
        Me.GroupBox8.TabIndex = 5
        Me.GroupBox8.TabStop = false
        Me.GroupBox8.Text = "HC5 results"
        '
        'C1FlexGrid2
        '
        Me.C1FlexGrid2.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGrid2.AllowEditing = false
        Me.C1FlexGrid2.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.C1FlexGrid2.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.C1FlexGrid2.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid2.ColumnInfo = resources.GetString("C1FlexGrid2.ColumnInfo")
        Me.C1FlexGrid2.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.C1FlexGrid2.Location = New System.Drawing.Point(16, 24)
        Me.C1FlexGrid2.Name = "C1FlexGrid2"
        Me.C1FlexGrid2.Rows.Count = 5
        Me.C1FlexGrid2.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.C1FlexGrid2.Size = New System.Drawing.Size(616, 120)
        Me.C1FlexGrid2.StyleInfo = resources.GetString("C1FlexGrid2.StyleInfo")
        Me.C1FlexGrid2.TabIndex = 4
        Me.C1FlexGrid2.UseCompatibleTextRendering = true
        '
        'GroupBox10
        '
        Me.GroupBox10.BackColor = System.Drawing.Color.White
        Me.GroupBox10.Controls.Add(Me.C1FlexGrid9)
        Me.GroupBox10.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox10.ForeColor = System.Drawing.Color.SteelBlue
        Me.GroupBox10.Location = New System.Drawing.Point(8, 440)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(648, 152)
        Me.GroupBox10.TabIndex = 6
        Me.GroupBox10.TabStop = false
        Me.GroupBox10.Text = "HC50 results"
        '
        'C1FlexGrid9
        '
        Me.C1FlexGrid9.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGrid9.AllowEditing = false
        Me.C1FlexGrid9.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.C1FlexGrid9.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.C1FlexGrid9.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid9.ColumnInfo = resources.GetString("C1FlexGrid9.ColumnInfo")
        Me.C1FlexGrid9.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.C1FlexGrid9.Location = New System.Drawing.Point(16, 24)
        Me.C1FlexGrid9.Name = "C1FlexGrid9"
        Me.C1FlexGrid9.Rows.Count = 5
        Me.C1FlexGrid9.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.C1FlexGrid9.Size = New System.Drawing.Size(616, 120)
        Me.C1FlexGrid9.StyleInfo = resources.GetString("C1FlexGrid9.StyleInfo")
        Me.C1FlexGrid9.TabIndex = 4
        Me.C1FlexGrid9.UseCompatibleTextRendering = true
        '
        'GroupBox11
        '
        Me.GroupBox11.BackColor = System.Drawing.Color.White
        Me.GroupBox11.Controls.Add(Me.C1FlexGrid10)
        Me.GroupBox11.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox11.ForeColor = System.Drawing.Color.SteelBlue
        Me.GroupBox11.Location = New System.Drawing.Point(8, 600)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(648, 129)
        Me.GroupBox11.TabIndex = 7
        Me.GroupBox11.TabStop = false
        Me.GroupBox11.Text = "FA At HC50 results"
        '
        'C1FlexGrid10
        '
        Me.C1FlexGrid10.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGrid10.AllowEditing = false
        Me.C1FlexGrid10.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.C1FlexGrid10.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.C1FlexGrid10.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid10.ColumnInfo = resources.GetString("C1FlexGrid10.ColumnInfo")
        Me.C1FlexGrid10.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.C1FlexGrid10.Location = New System.Drawing.Point(16, 24)
        Me.C1FlexGrid10.Name = "C1FlexGrid10"
        Me.C1FlexGrid10.Rows.Count = 4
        Me.C1FlexGrid10.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.C1FlexGrid10.Size = New System.Drawing.Size(616, 97)
        Me.C1FlexGrid10.StyleInfo = resources.GetString("C1FlexGrid10.StyleInfo")
        Me.C1FlexGrid10.TabIndex = 4
        Me.C1FlexGrid10.UseCompatibleTextRendering = true
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.White
        Me.GroupBox7.Controls.Add(Me.C1FlexGrid1)
        Me.GroupBox7.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox7.ForeColor = System.Drawing.Color.SteelBlue
        Me.GroupBox7.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(648, 129)
        Me.GroupBox7.TabIndex = 1
        Me.GroupBox7.TabStop = false
        Me.GroupBox7.Text = "Parameters of the normal distribution"
        '
        'C1FlexGrid1
        '
        Me.C1FlexGrid1.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGrid1.AllowEditing = false
        Me.C1FlexGrid1.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.C1FlexGrid1.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.C1FlexGrid1.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid1.ColumnInfo = resources.GetString("C1FlexGrid1.ColumnInfo")
        Me.C1FlexGrid1.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.C1FlexGrid1.Location = New System.Drawing.Point(16, 24)
        Me.C1FlexGrid1.Name = "C1FlexGrid1"
        Me.C1FlexGrid1.Rows.Count = 4
        Me.C1FlexGrid1.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.C1FlexGrid1.Size = New System.Drawing.Size(616, 97)
        Me.C1FlexGrid1.StyleInfo = resources.GetString("C1FlexGrid1.StyleInfo")
        Me.C1FlexGrid1.TabIndex = 4
        Me.C1FlexGrid1.UseCompatibleTextRendering = true
        '
        'Panel8
        '
        Me.Panel8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Panel8.AutoScroll = true
        Me.Panel8.AutoScrollMargin = New System.Drawing.Size(50, 50)
        Me.Panel8.BackColor = System.Drawing.Color.White
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel8.Controls.Add(Me.GroupBox13)
        Me.Panel8.Controls.Add(Me.GroupBox12)
        Me.Panel8.Location = New System.Drawing.Point(318, 55)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(695, 625)
        Me.Panel8.TabIndex = 27
        '
        'GroupBox13
        '
        Me.GroupBox13.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.GroupBox13.Controls.Add(Me.C1FlexGrid12)
        Me.GroupBox13.Controls.Add(Me.TextBox9)
        Me.GroupBox13.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox13.ForeColor = System.Drawing.Color.SteelBlue
        Me.GroupBox13.Location = New System.Drawing.Point(8, 284)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(640, 206)
        Me.GroupBox13.TabIndex = 6
        Me.GroupBox13.TabStop = false
        Me.GroupBox13.Text = "Expected Ecological Risk"
        '
        'C1FlexGrid12
        '
        Me.C1FlexGrid12.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGrid12.AllowEditing = false
        Me.C1FlexGrid12.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.C1FlexGrid12.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.C1FlexGrid12.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid12.ColumnInfo = resources.GetString("C1FlexGrid12.ColumnInfo")
        Me.C1FlexGrid12.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.C1FlexGrid12.Location = New System.Drawing.Point(16, 24)
        Me.C1FlexGrid12.Name = "C1FlexGrid12"
        Me.C1FlexGrid12.Rows.Count = 4
        Me.C1FlexGrid12.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.C1FlexGrid12.Size = New System.Drawing.Size(616, 96)
        Me.C1FlexGrid12.StyleInfo = resources.GetString("C1FlexGrid12.StyleInfo")
        Me.C1FlexGrid12.TabIndex = 4
        Me.C1FlexGrid12.UseCompatibleTextRendering = true
        '
        'TextBox9
        '
        Me.TextBox9.BackColor = System.Drawing.Color.LightGreen
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TextBox9.Location = New System.Drawing.Point(16, 137)
        Me.TextBox9.Multiline = true
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(616, 56)
        Me.TextBox9.TabIndex = 5
        Me.TextBox9.Text = "The mean and standard deviation are scaled relative to the mean and SD of the Spe"& _ 
    "cies Sensitivity Distribution."&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"The expected (mean) e"& _ 
    "cological risk is the area below the Joint Probability Curve."
        '
        'GroupBox12
        '
        Me.GroupBox12.BackColor = System.Drawing.Color.White
        Me.GroupBox12.Controls.Add(Me.Label42)
        Me.GroupBox12.Controls.Add(Me.TextBox2)
        Me.GroupBox12.Controls.Add(Me.Label41)
        Me.GroupBox12.Controls.Add(Me.TextBox8)
        Me.GroupBox12.Controls.Add(Me.C1FlexGrid11)
        Me.GroupBox12.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox12.ForeColor = System.Drawing.Color.SteelBlue
        Me.GroupBox12.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(640, 264)
        Me.GroupBox12.TabIndex = 2
        Me.GroupBox12.TabStop = false
        Me.GroupBox12.Text = "FA results"
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Red
        Me.Label42.Location = New System.Drawing.Point(16, 157)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(600, 24)
        Me.Label42.TabIndex = 8
        Me.Label42.Text = "The method does not yield results because your standardized PEC exceeds the limit"& _ 
    "s of <-5 or >5"
        Me.Label42.Visible = false
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.White
        Me.TextBox2.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TextBox2.Location = New System.Drawing.Point(484, 125)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = true
        Me.TextBox2.Size = New System.Drawing.Size(100, 24)
        Me.TextBox2.TabIndex = 6
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label41.Location = New System.Drawing.Point(16, 126)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(480, 23)
        Me.Label41.TabIndex = 7
        Me.Label41.Text = "The standardized logarithmic concentration calculated from your PEC value is:"
        '
        'TextBox8
        '
        Me.TextBox8.AcceptsReturn = true
        Me.TextBox8.BackColor = System.Drawing.Color.LightGreen
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TextBox8.Location = New System.Drawing.Point(16, 185)
        Me.TextBox8.Multiline = true
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.ReadOnly = true
        Me.TextBox8.Size = New System.Drawing.Size(616, 64)
        Me.TextBox8.TabIndex = 5
        Me.TextBox8.TabStop = false
        Me.TextBox8.Text = "These calculations are based on repeated linear interpolation and are approximate"& _ 
    " values."
        '
        'C1FlexGrid11
        '
        Me.C1FlexGrid11.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGrid11.AllowEditing = false
        Me.C1FlexGrid11.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.C1FlexGrid11.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.C1FlexGrid11.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid11.ColumnInfo = resources.GetString("C1FlexGrid11.ColumnInfo")
        Me.C1FlexGrid11.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.C1FlexGrid11.Location = New System.Drawing.Point(16, 24)
        Me.C1FlexGrid11.Name = "C1FlexGrid11"
        Me.C1FlexGrid11.Rows.Count = 4
        Me.C1FlexGrid11.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.C1FlexGrid11.Size = New System.Drawing.Size(616, 96)
        Me.C1FlexGrid11.StyleInfo = resources.GetString("C1FlexGrid11.StyleInfo")
        Me.C1FlexGrid11.TabIndex = 4
        Me.C1FlexGrid11.UseCompatibleTextRendering = true
        '
        'Panel9
        '
        Me.Panel9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Panel9.AutoScroll = true
        Me.Panel9.BackColor = System.Drawing.Color.White
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel9.Controls.Add(Me.C1Chart3)
        Me.Panel9.Controls.Add(Me.Label25)
        Me.Panel9.Location = New System.Drawing.Point(318, 55)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(695, 625)
        Me.Panel9.TabIndex = 30
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label25.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label25.Location = New System.Drawing.Point(8, 8)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(216, 23)
        Me.Label25.TabIndex = 3
        Me.Label25.Text = "SSD Histogram and PDF"
        '
        'Panel10
        '
        Me.Panel10.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Panel10.AutoScroll = true
        Me.Panel10.BackColor = System.Drawing.Color.White
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel10.Controls.Add(Me.C1Chart4)
        Me.Panel10.Controls.Add(Me.Label26)
        Me.Panel10.Location = New System.Drawing.Point(318, 55)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(695, 625)
        Me.Panel10.TabIndex = 31
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label26.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label26.Location = New System.Drawing.Point(8, 8)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(168, 23)
        Me.Label26.TabIndex = 4
        Me.Label26.Text = "JP Curve"
        '
        'Panel11
        '
        Me.Panel11.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Panel11.AutoScroll = true
        Me.Panel11.AutoScrollMargin = New System.Drawing.Size(50, 50)
        Me.Panel11.BackColor = System.Drawing.Color.White
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel11.Controls.Add(Me.GroupBox15)
        Me.Panel11.Controls.Add(Me.GroupBox3)
        Me.Panel11.Location = New System.Drawing.Point(318, 55)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(695, 625)
        Me.Panel11.TabIndex = 34
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.C1FlexGrid15)
        Me.GroupBox15.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox15.ForeColor = System.Drawing.Color.SteelBlue
        Me.GroupBox15.Location = New System.Drawing.Point(8, 160)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(632, 142)
        Me.GroupBox15.TabIndex = 11
        Me.GroupBox15.TabStop = false
        Me.GroupBox15.Text = "HD5 (median) results"
        '
        'C1FlexGrid15
        '
        Me.C1FlexGrid15.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGrid15.AllowEditing = false
        Me.C1FlexGrid15.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.C1FlexGrid15.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.C1FlexGrid15.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid15.ColumnInfo = resources.GetString("C1FlexGrid15.ColumnInfo")
        Me.C1FlexGrid15.ExtendLastCol = true
        Me.C1FlexGrid15.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.C1FlexGrid15.Location = New System.Drawing.Point(24, 32)
        Me.C1FlexGrid15.Name = "C1FlexGrid15"
        Me.C1FlexGrid15.Rows.Count = 4
        Me.C1FlexGrid15.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.C1FlexGrid15.Size = New System.Drawing.Size(488, 98)
        Me.C1FlexGrid15.StyleInfo = resources.GetString("C1FlexGrid15.StyleInfo")
        Me.C1FlexGrid15.TabIndex = 9
        Me.C1FlexGrid15.UseCompatibleTextRendering = true
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.C1FlexGrid14)
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.SteelBlue
        Me.GroupBox3.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(632, 142)
        Me.GroupBox3.TabIndex = 10
        Me.GroupBox3.TabStop = false
        Me.GroupBox3.Text = "Parameters"
        '
        'C1FlexGrid14
        '
        Me.C1FlexGrid14.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGrid14.AllowEditing = false
        Me.C1FlexGrid14.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.C1FlexGrid14.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.C1FlexGrid14.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid14.ColumnInfo = resources.GetString("C1FlexGrid14.ColumnInfo")
        Me.C1FlexGrid14.ExtendLastCol = true
        Me.C1FlexGrid14.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.C1FlexGrid14.Location = New System.Drawing.Point(24, 32)
        Me.C1FlexGrid14.Name = "C1FlexGrid14"
        Me.C1FlexGrid14.Rows.Count = 4
        Me.C1FlexGrid14.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.C1FlexGrid14.Size = New System.Drawing.Size(592, 98)
        Me.C1FlexGrid14.StyleInfo = resources.GetString("C1FlexGrid14.StyleInfo")
        Me.C1FlexGrid14.TabIndex = 8
        Me.C1FlexGrid14.UseCompatibleTextRendering = true
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ClientSize = New System.Drawing.Size(1016, 701)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.C1ToolBar1)
        Me.Controls.Add(Me.pnl_stats)
        Me.Controls.Add(Me.pnl_envconc)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.pnl_inptox)
        Me.Controls.Add(Me.C1MainMenu1)
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "ETX 2.3"
        Me.TopMost = CType(configurationAppSettings.GetValue("Form1.TopMost", GetType(Boolean)),Boolean)
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.C1CommandHolder1, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.C1Chart2, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.C1Chart3, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.C1Chart4, System.ComponentModel.ISupportInitialize).EndInit
        Me.Panel1.ResumeLayout(false)
        Me.Panel3.ResumeLayout(false)
        CType(Me.C1Chart1, System.ComponentModel.ISupportInitialize).EndInit
        Me.pnl_inptox.ResumeLayout(false)
        Me.pnl_inptox.PerformLayout
        Me.GroupBox4.ResumeLayout(false)
        CType(Me.fg_inputtoxdata, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Projdat, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.DataTable3, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.DataTable5, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.DataTable6, System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupBox5.ResumeLayout(false)
        Me.GroupBox5.PerformLayout
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit
        Me.Panel4.ResumeLayout(false)
        Me.GroupBox2.ResumeLayout(false)
        Me.GroupBox2.PerformLayout
        CType(Me.C1FlexGrid13, System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        CType(Me.C1FlexGrid3, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.C1FlexGrid5, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.C1FlexGrid6, System.ComponentModel.ISupportInitialize).EndInit
        Me.pnl_envconc.ResumeLayout(false)
        Me.GroupBox6.ResumeLayout(false)
        CType(Me.fg_expdata, System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupBox14.ResumeLayout(false)
        Me.GroupBox14.PerformLayout
        CType(Me.Timer1, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Calcdat, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.DataTable2, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.tbl_JPC, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.GOF_tox, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.DataTable4, System.ComponentModel.ISupportInitialize).EndInit
        Me.Panel6.ResumeLayout(false)
        Me.pnl_stats.ResumeLayout(false)
        Me.GroupBox9.ResumeLayout(false)
        CType(Me.C1FlexGrid8, System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupBox8.ResumeLayout(false)
        CType(Me.C1FlexGrid2, System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupBox10.ResumeLayout(false)
        CType(Me.C1FlexGrid9, System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupBox11.ResumeLayout(false)
        CType(Me.C1FlexGrid10, System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupBox7.ResumeLayout(false)
        CType(Me.C1FlexGrid1, System.ComponentModel.ISupportInitialize).EndInit
        Me.Panel8.ResumeLayout(false)
        Me.GroupBox13.ResumeLayout(false)
        Me.GroupBox13.PerformLayout
        CType(Me.C1FlexGrid12, System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupBox12.ResumeLayout(false)
        Me.GroupBox12.PerformLayout
        CType(Me.C1FlexGrid11, System.ComponentModel.ISupportInitialize).EndInit
        Me.Panel9.ResumeLayout(false)
        Me.Panel10.ResumeLayout(false)
        Me.Panel11.ResumeLayout(false)
        Me.GroupBox15.ResumeLayout(false)
        CType(Me.C1FlexGrid15, System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupBox3.ResumeLayout(false)
        CType(Me.C1FlexGrid14, System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub

End Class
