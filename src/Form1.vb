Imports System.Security.Permissions
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Microsoft.Win32
Imports System.Timers

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private ReadOnly updateURI As String
    ''' <summary>
    ''' This field and every other field declared with Dim at class level is Private by default, and
    ''' the Boolean flags start as False until code assigns them.
    ''' </summary>
    Dim editing As Boolean
    Dim frst As Boolean
    Dim paste As Boolean
    Dim prName As String
    ''' <summary>
    ''' ReadOnly means the form can only be given this connection in the declaration or a
    ''' constructor, but the connection itself can still be opened, closed or reconfigured
    ''' afterwards.
    ''' </summary>
    Private ReadOnly conn As OleDb.OleDbConnection
    Private donot As Boolean
    Private deci As String
    Private decim As Boolean
    Private outputnode As TreeNode
    Private output As Boolean
    Private edited As Boolean
    Dim full As Boolean
    ''' <summary>
    ''' String fields declared without an initializer start as Nothing, so calling a member on one
    ''' before it is assigned throws a NullReferenceException.
    ''' </summary>
    Dim currentfile As String

    '*************** SSD PREFERENCES ********************
    Dim SSD_title As String
    ''' <summary>
    ''' The chart settings in this block, including fonts, colours and the legend switch, are all
    ''' held as String, so code that applies them must convert each one to the type the chart
    ''' expects.
    ''' </summary>
    Dim SSD_tfont As String
    Dim SSD_xaxis As String
    Dim SSD_yaxis As String
    Dim SSD_lfont As String
    Dim SSD_linecol As String
    Dim SSD_showlegend As String
    ''' <summary>
    ''' One As clause covering several names gives all three the type String, so the axis bounds and
    ''' spacing are text and must be parsed as numbers, which depends on the current culture's
    ''' decimal separator.
    ''' </summary>
    Dim SSD_xmin, SSD_xmax, SSD_xspacing As String
    Dim SSD_ymin, SSD_ymax, SSD_yspacing As String

    '***************** FREQUENCY HISTOGRAM PREFERENCES **********************
    Dim freq_title As String
    ''' <summary>
    ''' Unlike the other two chart blocks, this one has no axis minimum, maximum or spacing fields,
    ''' and it adds a separate bar colour next to the line colour.
    ''' </summary>
    Dim freq_tfont As String
    Dim freq_xaxis As String
    Dim freq_yaxis As String
    Dim freq_lfont As String
    Dim freq_linecol As String
    Dim freq_barcol As String

    '************** JPC PREFERENCES ***********************
    Dim JPC_title As String
    ''' <summary>
    ''' These fields match the SSD block one for one, except that there is no counterpart to
    ''' SSD_showlegend.
    ''' </summary>
    Dim JPC_tfont As String
    Dim JPC_xaxis As String
    Dim JPC_yaxis As String
    Dim JPC_lfont As String
    Dim JPC_linecol As String
    ''' <summary>
    ''' These are also strings, so the same parsing rule as the SSD axis bounds applies here.
    ''' </summary>
    Dim JPC_xmin, JPC_xmax, JPC_xspacing As String
    Dim JPC_ymin, JPC_ymax, JPC_yspacing As String

    Dim exportLocation As String
    Private actlabel As Boolean
    ''' <summary>
    ''' The four Double fields start at 0.0, so a stored zero cannot be told apart from a value that
    ''' was never computed unless some other state records that.
    ''' </summary>
    Dim dbl_AD As Double
    Dim dbl_CM As Double
    Dim dbl_KS As Double
    Dim dbl_AD_exp As Double


#Region " Windows Form Designer generated code "

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents allows Handles clauses to attach to these controls, and assigning a new
    ''' object to one of these fields moves those handlers from the old object to the new one.
    ''' </summary>
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents C1MainMenu1 As C1.Win.C1Command.C1MainMenu
    Friend WithEvents C1CommandHolder1 As C1.Win.C1Command.C1CommandHolder
    ''' <summary>
    ''' In the C1Command model, a C1CommandLink places a C1Command inside a menu or toolbar, so one
    ''' command can appear in several places through separate links.
    ''' </summary>
    Friend WithEvents C1CommandLink1 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandMenu1 As C1.Win.C1Command.C1CommandMenu
    Friend WithEvents C1CommandLink3 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command2 As C1.Win.C1Command.C1Command
    Friend WithEvents C1Command3 As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink5 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command4 As C1.Win.C1Command.C1Command
    Friend WithEvents C1ToolBar1 As C1.Win.C1Command.C1ToolBar
    Friend WithEvents C1CommandLink8 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink10 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents C1CommandLink11 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandMenu3 As C1.Win.C1Command.C1CommandMenu
    Friend WithEvents C1CommandLink13 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command5 As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink15 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandMenu4 As C1.Win.C1Command.C1CommandMenu
    Friend WithEvents C1CommandLink16 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command9 As C1.Win.C1Command.C1Command
    Friend WithEvents C1Command10 As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink19 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents C1CommandLink22 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandMenu6 As C1.Win.C1Command.C1CommandMenu
    Friend WithEvents C1CommandLink23 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command12 As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink24 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command13 As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink25 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command14 As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink26 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command15 As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink28 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command17 As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandMenu8 As C1.Win.C1Command.C1CommandMenu
    Friend WithEvents C1CommandLink30 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command18 As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink29 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandMenu7 As C1.Win.C1Command.C1CommandMenu
    Friend WithEvents C1CommandLink31 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents pnl_inptox As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each C1FlexGrid is a separate grid with its own rows and columns, and one grid's contents
    ''' are not linked to another's unless code copies them.
    ''' </summary>
    Friend WithEvents C1FlexGrid3 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents fg_inputtoxdata As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents C1FlexGrid5 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents C1FlexGrid6 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents C1CommandLink20 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandMenu5 As C1.Win.C1Command.C1CommandMenu
    Friend WithEvents C1CommandLink21 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command19 As C1.Win.C1Command.C1Command
    Friend WithEvents pnl_envconc As System.Windows.Forms.Panel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents fg_expdata As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1CommandLink32 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1Command20 As C1.Win.C1Command.C1Command
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents C1Chart1 As C1.Win.C1Chart.C1Chart
    Friend WithEvents Label16 As System.Windows.Forms.Label
    ''' <summary>
    ''' A DataTable can belong to only one DataSet at a time, so each of the three DataTable fields
    ''' can belong to at most one of Projdat and Calcdat.
    ''' </summary>
    Friend WithEvents Projdat As System.Data.DataSet
    Friend WithEvents DataTable1 As System.Data.DataTable
    ''' <summary>
    ''' Each DataColumn has the same rule: it can belong to only one table, so the numbered columns
    ''' cannot be shared between tables.
    ''' </summary>
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    ''' <summary>
    ''' This is a System.Timers.Timer, not a Windows Forms timer. Its Elapsed event is raised on a
    ''' thread-pool thread unless SynchronizingObject is set, so any handler that touches controls
    ''' or form fields depends on that setting or must marshal to the UI thread itself.
    ''' </summary>
    Friend WithEvents Timer1 As System.Timers.Timer
    ''' <summary>
    ''' Calcdat is a separate DataSet from Projdat, so their tables and rows are not linked unless
    ''' code copies data between them.
    ''' </summary>
    Friend WithEvents Calcdat As System.Data.DataSet
    Friend WithEvents DataTable2 As System.Data.DataTable
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents C1Chart2 As C1.Win.C1Chart.C1Chart
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' A single ToolTip component can provide tips for many controls, with one text per control set
    ''' through SetToolTip.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents DataTable3 As System.Data.DataTable
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents pnl_stats As System.Windows.Forms.Panel
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents C1FlexGrid2 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents C1FlexGrid8 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents C1FlexGrid9 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents C1FlexGrid10 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents C1FlexGrid11 As C1.Win.C1FlexGrid.C1FlexGrid
    ''' <summary>
    ''' This is the last control field in the designer region, and like the other WithEvents fields
    ''' it is Nothing until the control is created and assigned.
    ''' </summary>
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox

#End Region

End Class
