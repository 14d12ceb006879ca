' Prepares the main form when it loads: it appends any update notice to the title, builds the
' project tree, and fills the fixed labels, critical-value tables and cell styles of the result
' grids. It also seeds the project data tables with numbered empty rows, loads the HC data through
' loadHC, reads preferences, and records the locale's decimal separator. Last, if a path was
' passed on the command line and names an existing file, it hands that path to Open. Only that
' last step runs under the On Error handler, so a failure there leaves the new, empty project in
' place.
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Chart

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' checkupdate runs before the update settings are read below, so the title shows their
        ' state after it returns.
        checkupdate()
        ' The critical notice wins. Both flags true appends only the critical text; update alone
        ' appends the plain text; update false appends nothing, even if critical is set.
        If (My.Settings.update And My.Settings.critical) Then
            Me.Text += " - CRITICAL update available. Goto [Help] -> [About]"
        Else
            If (My.Settings.update) Then
                Me.Text += " - An update is available. Goto [Help] -> [About]"
            End If
        End If
        ' prName also goes into the root label, giving "Project NEW".
        donot = False
        prName = "NEW"
        ' The lines below reach nodes by position: root Nodes(0), "Input data" Nodes(0).Nodes(0)
        ' with toxicity at child 0 and exposure at child 1, and "Output" at Nodes(0).Nodes(1).
        ' Changing the order in which nodes are added breaks these indices.
        TreeView1.Nodes.Add("Project " + prName)
        TreeView1.Nodes(0).ImageIndex = 0
        TreeView1.Nodes(0).Nodes.Add("Input data")
        TreeView1.Nodes(0).Nodes(0).ImageIndex = 32
        TreeView1.Nodes(0).Nodes(0).SelectedImageIndex = 32
        TreeView1.Nodes(0).Nodes(0).Nodes.Add("Input toxicity data")
        TreeView1.Nodes(0).Nodes(0).Nodes(0).ImageIndex = 4
        TreeView1.Nodes(0).Nodes(0).Nodes(0).SelectedImageIndex = 4
        TreeView1.Nodes(0).Nodes(0).Nodes.Add("Input exposure data")
        TreeView1.Nodes(0).Nodes(0).Nodes(1).ImageIndex = 4
        TreeView1.Nodes(0).Nodes(0).Nodes(1).SelectedImageIndex = 4
        TreeView1.Nodes(0).Nodes(0).Nodes(1).ForeColor = Color.Black
        ' outputnode keeps a reference to the Output node. The node is drawn gray here, unlike the
        ' black input nodes.
        outputnode = TreeView1.Nodes(0).Nodes.Add("Output")
        TreeView1.Nodes(0).Nodes(1).ImageIndex = 32
        TreeView1.Nodes(0).Nodes(1).SelectedImageIndex = 32
        TreeView1.Nodes(0).Nodes(1).ForeColor = Color.Gray


        TreeView1.Nodes(0).Expand()
        TreeView1.Nodes(0).Nodes(0).Expand()
        ' Starts the session on the toxicity input node, with the root and Input data branches
        ' expanded so that node is visible.
        TreeView1.SelectedNode = TreeView1.Nodes(0).Nodes(0).Nodes(0)


        ' The four goodness-of-fit grids share one layout: column 0 holds the significance level,
        ' column 1 the critical value, column 2 the verdict, with data in rows 1 to 4.
        C1FlexGrid3.Cols(0).Caption = "Sign. level"
        C1FlexGrid3.Cols(1).Caption = "Critical"
        C1FlexGrid3.Cols(2).Caption = "Normal?"

        C1FlexGrid5.Cols(0).Caption = "Sign. level"
        C1FlexGrid5.Cols(1).Caption = "Critical"
        C1FlexGrid5.Cols(2).Caption = "Normal?"

        C1FlexGrid6.Cols(0).Caption = "Sign. level"
        C1FlexGrid6.Cols(1).Caption = "Critical"
        C1FlexGrid6.Cols(2).Caption = "Normal?"

        C1FlexGrid13.Cols(0).Caption = "Sign. level"
        C1FlexGrid13.Cols(1).Caption = "Critical"
        C1FlexGrid13.Cols(2).Caption = "Normal?"

        'set Anderson critical values
        C1FlexGrid3(1, 0) = 0.1
        C1FlexGrid3(2, 0) = 0.05
        C1FlexGrid3(3, 0) = 0.025
        C1FlexGrid3(4, 0) = 0.01
        ' Critical values pair with levels by row, so row 1 matches level 0.1 to 0.631 and row 4
        ' matches level 0.01 to 1.035.
        C1FlexGrid3(1, 1) = 0.631
        C1FlexGrid3(2, 1) = 0.752
        C1FlexGrid3(3, 1) = 0.873
        C1FlexGrid3(4, 1) = 1.035

        'set KolmogorovSmirnov critical values
        C1FlexGrid5(1, 0) = 0.1
        C1FlexGrid5(2, 0) = 0.05
        C1FlexGrid5(3, 0) = 0.025
        C1FlexGrid5(4, 0) = 0.01
        C1FlexGrid5(1, 1) = 0.819
        C1FlexGrid5(2, 1) = 0.895
        C1FlexGrid5(3, 1) = 0.955
        C1FlexGrid5(4, 1) = 1.035

        'set CvMises critical values
        C1FlexGrid6(1, 0) = 0.1
        C1FlexGrid6(2, 0) = 0.05
        C1FlexGrid6(3, 0) = 0.025
        C1FlexGrid6(4, 0) = 0.01
        C1FlexGrid6(1, 1) = 0.104
        C1FlexGrid6(2, 1) = 0.126
        C1FlexGrid6(3, 1) = 0.148
        C1FlexGrid6(4, 1) = 0.179

        'set Log-Anderson-Darling critical values
        C1FlexGrid13(1, 0) = 0.1
        C1FlexGrid13(2, 0) = 0.05
        C1FlexGrid13(3, 0) = 0.025
        C1FlexGrid13(4, 0) = 0.01
        ' The log Anderson-Darling table holds the same critical values as C1FlexGrid3, row for
        ' row.
        C1FlexGrid13(1, 1) = 0.631
        C1FlexGrid13(2, 1) = 0.752
        C1FlexGrid13(3, 1) = 0.873
        C1FlexGrid13(4, 1) = 1.035


        'set columnheaders on lognormal read output
        C1FlexGrid1.SetData(1, 0, "mean")
        ' Labels go in column 0 of rows 1 to 3 and their explanations in column 2 of the same
        ' rows, so each label and its explanation must share a row.
        C1FlexGrid1.SetData(2, 0, "s.d.")
        C1FlexGrid1.SetData(3, 0, "n")
        C1FlexGrid1.SetData(1, 2, "mean of the log toxicity values")
        C1FlexGrid1.SetData(2, 2, "sample standard deviation")
        C1FlexGrid1.SetData(3, 2, "sample size")

        ' This pattern repeats for each output grid: "mystyle" colours the label cells red, and
        ' "mystyle2" centres the explanation column from header row 0 downward. Each grid has its
        ' own Styles collection, so reusing these names on other grids is allowed.
        Dim mystyle = C1FlexGrid1.Styles.Add("mystyle")
        mystyle.ForeColor = Color.Red
        Dim rng As C1.Win.C1FlexGrid.CellRange = C1FlexGrid1.GetCellRange(1, 0, 3, 0)
        rng.Style = mystyle
        Dim mystyle2 = C1FlexGrid1.Styles.Add("mystyle2")
        mystyle2.TextAlign = TextAlignEnum.GeneralCenter
        rng = C1FlexGrid1.GetCellRange(0, 2, 3, 2)
        rng.Style = mystyle2

        'set coloums on HC5 output
        C1FlexGrid2.SetData(1, 0, "LL HC5")
        C1FlexGrid2.SetData(2, 0, "HC5")
        C1FlexGrid2.SetData(3, 0, "UL HC5")
        ' The HC grids have four label rows and put explanations in column 3, so their style
        ' ranges reach row 4 and column 3 rather than row 3 and column 2.
        C1FlexGrid2.SetData(4, 0, "sprHC5")
        C1FlexGrid2.SetData(1, 3, "lower estimate of the HC5")
        C1FlexGrid2.SetData(2, 3, "median estimate of the HC5")
        C1FlexGrid2.SetData(3, 3, "upper estimate of the HC5")
        C1FlexGrid2.SetData(4, 3, "spread of the HC5 estimate")
        'set coloums on HC5 output
        mystyle = C1FlexGrid2.Styles.Add("mystyle")
        mystyle.ForeColor = Color.Red
        rng = C1FlexGrid2.GetCellRange(1, 0, 4, 0)
        rng.Style = mystyle
        mystyle2 = C1FlexGrid2.Styles.Add("mystyle2")
        mystyle2.TextAlign = TextAlignEnum.GeneralCenter
        rng = C1FlexGrid2.GetCellRange(0, 3, 4, 3)
        rng.Style = mystyle2

        C1FlexGrid8.SetData(1, 0, "FA lower")
        C1FlexGrid8.SetData(2, 0, "FA median")
        C1FlexGrid8.SetData(3, 0, "FA upper")
        C1FlexGrid8.SetData(1, 2, "5% confidence limit of the FA at standardised median logHC5")
        C1FlexGrid8.SetData(2, 2, "50% confidence limit of the FA at standardised median logHC5")
        C1FlexGrid8.SetData(3, 2, "95% confidence limit of the FA at standardised median logHC5")
        'set coloums on HC5 output
        mystyle = C1FlexGrid8.Styles.Add("mystyle")
        mystyle.ForeColor = Color.Red
        rng = C1FlexGrid8.GetCellRange(1, 0, 3, 0)
        rng.Style = mystyle
        mystyle2 = C1FlexGrid8.Styles.Add("mystyle2")
        mystyle2.TextAlign = TextAlignEnum.GeneralCenter
        rng = C1FlexGrid8.GetCellRange(0, 2, 3, 2)
        rng.Style = mystyle2


        'set coloums on HC50 output
        C1FlexGrid9.SetData(1, 0, "LL HC50")
        C1FlexGrid9.SetData(2, 0, "HC50")
        C1FlexGrid9.SetData(3, 0, "UL HC50")
        C1FlexGrid9.SetData(4, 0, "sprHC50")
        C1FlexGrid9.SetData(1, 3, "lower estimate of the HC50")
        C1FlexGrid9.SetData(2, 3, "median estimate of the HC50")
        C1FlexGrid9.SetData(3, 3, "upper estimate of the HC50")
        C1FlexGrid9.SetData(4, 3, "spread of the HC50 estimate")
        mystyle = C1FlexGrid9.Styles.Add("mystyle")
        mystyle.ForeColor = Color.Red
        rng = C1FlexGrid9.GetCellRange(1, 0, 4, 0)
        rng.Style = mystyle
        mystyle2 = C1FlexGrid9.Styles.Add("mystyle2")
        mystyle2.TextAlign = TextAlignEnum.GeneralCenter
        rng = C1FlexGrid9.GetCellRange(0, 3, 4, 3)
        rng.Style = mystyle2

        'set coloums on HC50 output
        C1FlexGrid10.SetData(1, 0, "FA lower")
        C1FlexGrid10.SetData(2, 0, "FA median")
        C1FlexGrid10.SetData(3, 0, "FA upper")
        C1FlexGrid10.SetData(1, 2, "5% confidence limit of the FA at standardised median logHC50")
        C1FlexGrid10.SetData(2, 2, "50% confidence limit of the FA at standardised median logHC50")
        C1FlexGrid10.SetData(3, 2, "95% confidence limit of the FA at standardised median logHC50")
        mystyle = C1FlexGrid10.Styles.Add("mystyle")
        mystyle.ForeColor = Color.Red
        rng = C1FlexGrid10.GetCellRange(1, 0, 3, 0)
        rng.Style = mystyle
        mystyle2 = C1FlexGrid10.Styles.Add("mystyle2")
        mystyle2.TextAlign = TextAlignEnum.GeneralCenter
        rng = C1FlexGrid10.GetCellRange(0, 2, 3, 2)
        rng.Style = mystyle2

        'set coloums on FA output
        C1FlexGrid11.SetData(1, 0, "LL FA")
        C1FlexGrid11.SetData(2, 0, "Median FA")
        C1FlexGrid11.SetData(3, 0, "UL FA")
        C1FlexGrid11.SetData(1, 2, "Lower estimate (5% confidence) of the fraction affected")
        C1FlexGrid11.SetData(2, 2, "Median estimate (50% confidence) of the fraction affected")
        C1FlexGrid11.SetData(3, 2, "Upper estimate (95% confidence) of the fraction affected")
        'set coloums on FA output
        mystyle = C1FlexGrid11.Styles.Add("mystyle")
        mystyle.ForeColor = Color.Red
        rng = C1FlexGrid11.GetCellRange(1, 0, 3, 0)
        rng.Style = mystyle
        mystyle2 = C1FlexGrid11.Styles.Add("mystyle2")
        mystyle2.TextAlign = TextAlignEnum.GeneralCenter
        rng = C1FlexGrid11.GetCellRange(0, 2, 3, 2)
        rng.Style = mystyle2


        'set columnheaders on AMREX read output
        C1FlexGrid12.SetData(1, 0, "SEC Mean")
        C1FlexGrid12.SetData(2, 0, "SEC sd")
        C1FlexGrid12.SetData(3, 0, "Exp. Ecol. Risk")
        C1FlexGrid12.SetData(1, 2, "Scaled mean of (log10) environmental concentration distribution")
        C1FlexGrid12.SetData(2, 2, "Scaled S.D. of (log10) environmental concentration distribution")
        C1FlexGrid12.SetData(3, 2, "Expected Mean Ecological Risk, given the SSD and the EC distribution")

        mystyle = C1FlexGrid12.Styles.Add("mystyle")
        mystyle.ForeColor = Color.Red
        rng = C1FlexGrid12.GetCellRange(1, 0, 3, 0)
        rng.Style = mystyle
        mystyle2 = C1FlexGrid12.Styles.Add("mystyle2")
        mystyle2.TextAlign = TextAlignEnum.GeneralCenter
        rng = C1FlexGrid12.GetCellRange(0, 2, 3, 2)
        rng.Style = mystyle2


        'set columnheaders on LogHC5SDdata read output
        Dim mystyle3 As CellStyle
        ' Grids 14 and 15 use a single "red" style that is both red and centred, applied only to
        ' the label column; their explanation cells get no centring style.
        mystyle3 = C1FlexGrid14.Styles.Add("red")
        mystyle3.ForeColor = Color.Red
        mystyle3.TextAlign = TextAlignEnum.CenterCenter
        C1FlexGrid14.SetData(1, 0, "mean")
        C1FlexGrid14.SetData(2, 0, "n")
        C1FlexGrid14.SetData(3, 0, "s.d.")
        rng = C1FlexGrid14.GetCellRange(1, 0, 3, 0)
        rng.Style = C1FlexGrid14.Styles("red")
        C1FlexGrid14.SetData(1, 2, "mean of the log toxicity values")
        C1FlexGrid14.SetData(2, 2, "sample size")
        C1FlexGrid14.SetData(3, 2, "preselected standard deviation")

        'set coloums on HC5SDdata output
        mystyle3 = C1FlexGrid15.Styles.Add("red")
        mystyle3.ForeColor = Color.Red
        mystyle3.TextAlign = TextAlignEnum.CenterCenter
        C1FlexGrid15.SetData(1, 0, "LL HD5")
        C1FlexGrid15.SetData(2, 0, "HD5 (median)")
        C1FlexGrid15.SetData(3, 0, "UL HD5")
        rng = C1FlexGrid15.GetCellRange(1, 0, 3, 0)
        rng.Style = C1FlexGrid15.Styles("red")

        mystyle3 = fg_inputtoxdata.Styles.Add("mystyle")
        ' Switches off selection highlighting on the toxicity input grid.
        fg_inputtoxdata.HighLight = HighLightEnum.Never

        Dim i As Integer
        ' Seeds tables 0 and 1 with 200 rows each, numbered 1 to 200 in column 0, so the input
        ' grids start with a fixed set of numbered rows.
        For i = 1 To 200
            Dim dr, dr2 As DataRow
            dr = Projdat.Tables(0).NewRow()
            dr2 = Projdat.Tables(1).NewRow()
            dr(0) = i
            dr2(0) = i
            Projdat.Tables(0).Rows.Add(dr)
            Projdat.Tables(1).Rows.Add(dr2)
        Next


        Dim mystyle6, mystyle7 As CellStyle
        ' The red and green styles are created on C1FlexGrid3. Grids 5, 6 and 13 then get styles
        ' of the same names, built from these two, so all four test grids can colour a verdict the
        ' same way.
        mystyle6 = C1FlexGrid3.Styles.Add("red")
        mystyle7 = C1FlexGrid3.Styles.Add("green")
        mystyle6.ForeColor = Color.Red
        mystyle7.ForeColor = Color.Green
        C1FlexGrid5.Styles.Add("red", mystyle6)
        C1FlexGrid5.Styles.Add("green", mystyle7)
        C1FlexGrid6.Styles.Add("red", mystyle6)
        C1FlexGrid6.Styles.Add("green", mystyle7)

        C1FlexGrid13.Styles.Add("red", mystyle6)
        C1FlexGrid13.Styles.Add("green", mystyle7)


        ' Stops the timer and sets the frst and paste flags to their starting values before any
        ' user action.
        Timer1.Stop()
        frst = True
        paste = False

        Dim warning As String
        warning = ""
        ' The notice lines are joined with vbCrLf so that TextBox8 shows them on separate lines.
        warning += "These calculations are based on repeated linear interpolation and are approximate values." & vbCrLf
        warning += "The procedure is explained in Section 8.2.3 of Aldenberg & Jaworska 2000." & vbCrLf
        warning += "A precise answer can be obtained using the functions described in Section 8.2.1"

        TextBox8.Text = warning

        Dim ret As String
        ' Any return value other than "OK" is treated as failure and shown to the user in a
        ' message. Loading still goes on afterwards.
        ret = loadHC()
        If (ret <> "OK") Then
            MsgBox("Problem initializing application, make sure Microsoft's Data Access Components (MDAC) are installed on your PC. Alternatively contact support at etx.support@toxhelp.example Further info: " & ret)
        End If

        Dim number As String
        ' Gets the decimal separator from how the current culture formats 1.1: "1.1" gives "." and
        ' "1,1" gives ",". The second character is taken.
        number = CStr(1.1)
        deci = Mid(number, 2, 1)
        decim = False

        TextBox3.BackColor = Color.White
        TextBox3.ForeColor = Color.Black

        ' Preferences are read after the grids and tables are set up.
        getPrefs()

        Dim i2 As Integer

        ' Table 2 gets only 20 numbered rows, unlike the 200 in tables 0 and 1.
        For i2 = 1 To 20
            Dim dr3 As DataRow
            dr3 = Projdat.Tables(2).NewRow()
            dr3(0) = i2
            Projdat.Tables(2).Rows.Add(dr3)
        Next

        ' Errors from here on jump to load_end and end the load silently, so a failure to open a
        ' file from the command line leaves the new, empty project in place. Errors in the earlier
        ' setup are not covered by this handler.
        On Error GoTo load_end

        ' Command() returns the raw argument text. Quotes are stripped so that a path quoted
        ' because it contains spaces can be checked with Dir; Open is called only when Dir finds a
        ' normal file at that path.
        If Command() <> Nothing Then
            Dim comm As String
            comm = Command().Replace("""", "")

            If Dir(comm, FileAttribute.Normal) <> Nothing Then
                Open(comm)
            End If
        End If
' Reached either after the normal end of loading or by the error jump; in both cases the handler
' exits quietly.
load_end:
    End Sub


End Class
