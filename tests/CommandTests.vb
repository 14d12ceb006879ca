Imports System.IO
Imports System.Reflection
Imports ClosedXML.Excel

''' <summary>The menu commands and dialogs of Form1, answered as a user answers them.</summary>
<TestFixture>
Public Class CommandTests
    Inherits FormFixture

    ''' <summary>
    ''' Each call gives a new name in the temp folder, because the GUID in "N" form is 32 hex digits
    ''' with no hyphens, so tests never share a file; the tests that write to it delete it in
    ''' Finally.
    ''' </summary>
    Private Function TempFile(ByVal extension As String) As String
        Return Path.Combine(Path.GetTempPath(), "etx-test-" & Guid.NewGuid().ToString("N") & extension)
    End Function

    ''' <summary>
    ''' Each row of rows is written to grid columns 1 to 3 of the same grid row, with column 0 left
    ''' alone, so the grid must already have at least rows.Length rows.
    ''' </summary>
    Private Sub Labels(ByVal ParamArray rows()() As String)
        Answer(New Action(Of Form)(Sub(dlg)
                                       Dim grid As DataGridView = CType(dlg, ETX.frm_labels).DataGridView1
                                       For i = 0 To rows.Length - 1
                                           For j = 0 To 2
                                               grid.Rows(i).Cells(j + 1).Value = rows(i)(j)
                                           Next
                                       Next
                                       ' Button1 is clicked only after the whole grid is filled,
                                       ' so the dialog takes every row when it closes.
                                       CType(dlg, ETX.frm_labels).Button1.PerformClick()
                                   End Sub))
        ' The action is handed to Answer before this click, because the click is what brings up
        ' frm_labels, which the action then fills.
        f.C1Command20.PerformClick()
    End Sub

    <Test>
    Public Sub SavedProjectOpensWithItsDataLabelsAndSettings()
        Toxicity(f, ten)
        ' The label "Fish" is set in the table's column 2 so that Labels can give it a colour and
        ' a symbol, and so the save has a label to carry.
        f.Projdat.Tables(0).Rows(0)(2) = "Fish"
        Labels({"Fish", "Red", "Box"})
        f.TextBox1.Text = "3"
        f.ComboBox1.Text = "mg/l"
        f.C1Command18.PerformClick()
        Dim file As String = TempFile(".etx")
        ' The file name is given before C1Command4 is clicked so that the save has a path to write
        ' to.
        Answer(file)
        f.C1Command4.PerformClick()
        ' The header text is taken after Go has run, so that the reopened project can be checked
        ' against the same computed title.
        Dim frequencyTitle As String = f.C1Chart3.Header.Text

        Dim g As New ETX.Form1()
        Try
            g.Show()
            Answer(file)
            ' Another program holds the file open for reading.
            Using holder As New FileStream(file, FileMode.Open, FileAccess.Read, FileShare.Read)
                ' Opening must succeed while another stream holds the file with FileShare.Read, so
                ' it may only read the file and not lock it for writing.
                g.C1Command2.PerformClick()
            End Using
            ' The filter "Column2 is not null" drops the empty rows, so only the ten entered
            ' values remain to compare, in their order.
            Assert.AreEqual(ten, g.Projdat.Tables(0).Select("Column2 is not null").Select(Function(r) CDbl(r(1))).ToArray())
            Assert.AreEqual("Fish", g.Projdat.Tables(0).Rows(0)(2))
            ' The second label row joins as an empty string, which is what makes the text end in
            ' the bar; only the one label given by Labels comes back.
            Assert.AreEqual("Fish|", g.Projdat.Tables(2).Rows(0)("Label") & "|" & g.Projdat.Tables(2).Rows(1)("Label"))
            Assert.AreEqual("3", g.TextBox1.Text)
            ' The unit entered in ComboBox1 before saving is expected back in ComboBox4 of the
            ' reopened form.
            Assert.AreEqual("mg/l", g.ComboBox4.Text)
            Assert.AreEqual("Project " & Path.GetFileNameWithoutExtension(file), g.TreeView1.Nodes(0).Text)
            Assert.AreEqual(frequencyTitle, g.C1Chart3.Header.Text)
            ' With TextBox1 set before Go, the reopened project rebuilds the same output tree of
            ' five nodes.
            Assert.AreEqual(5, g.TreeView1.Nodes(0).Nodes(1).Nodes.Count)
        Finally
            ' The second form is disposed and the file deleted even when an assertion fails.
            g.Dispose()
            IO.File.Delete(file)
        End Try
    End Sub

    <Test>
    Public Sub LabelCollectionGivesASeriesPerLabelAndDeactivates()
        Toxicity(f, ten)
        ' Rows 0 to 3 get "Fish" and rows 4 to 9 get "Algae", so the two label series hold 4 and 6
        ' points.
        For i = 0 To 9
            f.Projdat.Tables(0).Rows(i)(2) = If(i < 4, "Fish", "Algae")
        Next
        f.C1Command18.PerformClick()
        Labels({"Fish", "Red", "Box"}, {"Algae", "Green", "Tri"})
        ' The combo list is built from the labels in the order they were given in the dialog.
        Assert.AreEqual("Fish|Algae", f.fg_inputtoxdata.Cols(2).ComboList)
        Dim ssd = f.C1Chart2.ChartGroups.Group0.ChartData.SeriesList
        ' The label series start at index 1 of the series list.
        Assert.AreEqual({"Fish", "Algae"}, {ssd(1).Label, ssd(2).Label})
        Assert.AreEqual({4, 6}, {ssd(1).X.Length, ssd(2).X.Length})
        Assert.AreEqual(Color.Red.ToArgb(), ssd(1).SymbolStyle.Color.ToArgb())
        Assert.IsTrue(f.C1Chart2.Legend.Visible)
        ' The chart is passed as the target of the command, and the click hides that chart's
        ' legend.
        f.C1Command26.PerformClick(f.C1Chart2)
        Assert.IsFalse(f.C1Chart2.Legend.Visible)
        f.TreeView1.SelectedNode = f.TreeView1.Nodes(0).Nodes(0).Nodes(0)
        ' Going back to the first input node and clicking Button1 leaves two series and hides
        ' Label43.
        f.Button1.PerformClick()
        Assert.AreEqual(2, ssd.Count)
        Assert.IsFalse(f.Label43.Visible)
    End Sub

    <Test>
    Public Sub PreferencesAreSavedAndShowAfterARestart()
        Answer(New Action(Of Form)(Sub(dlg)
                                       Dim p As ETX.Preferences = CType(dlg, ETX.Preferences)
                                       p.txt_title.Text = "Saved <unit> title"
                                       ' Leave is raised on the text box as if focus had left it;
                                       ' OnLeave is a protected method of Control, so it is
                                       ' reached by reflection with NonPublic and Instance.
                                       GetType(Control).GetMethod("OnLeave", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(p.txt_title, {EventArgs.Empty})
                                       p.Button1.PerformClick()
                                   End Sub))
        f.ComboBox1.Text = "ug/l"
        f.C1Command19.PerformClick()
        ' The placeholder "<unit>" in the saved title is replaced by the ComboBox1 text, "ug/l".
        Assert.AreEqual("Saved ug/l title", f.C1Chart2.Header.Text)
        Dim g As New ETX.Form1()
        Try
            g.Show()
            ' A new form with no unit chosen still shows the saved title, this time with "Enter a
            ' unit" in place of "<unit>", so the preference outlasts the form that set it.
            Assert.AreEqual("Saved Enter a unit title", g.C1Chart2.Header.Text)
        Finally
            g.Dispose()
        End Try
    End Sub

    <Test>
    Public Sub ExportWritesTheResultsAndChartsToAWorkbook()
        ' This first export runs before any data is entered; "OK" answers the message that the
        ' export shows.
        Answer("OK")
        f.C1Command5.PerformClick()
        Toxicity(f, ten)
        f.TextBox1.Text = "3"
        f.C1Command18.PerformClick()
        Dim file As String = TempFile(".xlsx")
        ' The file name answers the save dialog and "No" answers the question that comes after it.
        Answer(file, "No")
        f.C1Command5.PerformClick()
        Try
            Using book As New XLWorkbook(file)
                Assert.AreEqual({"Input data", "Hazardous concentration", "Fraction affected", "Goodness-of-fit toxdata", "SSD", "FrDist"}, book.Worksheets.Select(Function(w) w.Name).ToArray())
                ' Enumerable.Range(3, 10) gives rows 3 to 12, so column 2 of the first sheet must
                ' hold the ten values in order.
                Assert.AreEqual(ten, Enumerable.Range(3, 10).Select(Function(r) book.Worksheet(1).Cell(r, 2).GetDouble()).ToArray())
                Assert.AreEqual(CDbl(f.C1FlexGrid2(2, 1)), book.Worksheet(2).Cell(10, 2).GetDouble())
                Assert.AreEqual(CDbl(f.C1FlexGrid11(2, 1)), book.Worksheet(3).Cell(4, 2).GetDouble())
                ' The SSD sheet holds a single chart picture, pasted at the cell that was selected
                ' when it was pasted.
                Assert.AreEqual(1, book.Worksheet("SSD").Pictures.Count)
            End Using
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Test>
    Public Sub ExportOfTheSmallSampleHoldsItsTenRows()
        Toxicity(f, ten)
        f.CheckBox1.Checked = True
        f.TextBox7.Text = "0.46"
        f.C1Command18.PerformClick()
        Dim file As String = TempFile(".xlsx")
        Answer(file, "No")
        f.C1Command5.PerformClick()
        Try
            Using book As New XLWorkbook(file)
                ' With CheckBox1 checked, the export writes only the input sheet and the small
                ' sample sheet.
                Assert.AreEqual({"Input data", "Small sample output"}, book.Worksheets.Select(Function(w) w.Name).ToArray())
                Assert.AreEqual(ten, Enumerable.Range(3, 10).Select(Function(r) book.Worksheet(1).Cell(r, 2).GetDouble()).ToArray())
                Assert.AreEqual(CDbl(f.C1FlexGrid15(2, 1)), book.Worksheet(2).Cell(10, 2).GetDouble())
            End Using
        Finally
            IO.File.Delete(file)
        End Try
        ' Sorting kept ten rows; without the small sample the export stops at row 11 and says so.
        f.C1Command29.PerformClick()
        f.CheckBox1.Checked = False
        f.C1Command18.PerformClick()
        ' The culture is captured so the check after the export can show that the same object was
        ' put back.
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Answer(TempFile(".xlsx"), "OK")
        f.C1Command5.PerformClick()
        ' AreSame requires the same culture object, not just an equal one.
        Assert.AreSame(culture, Threading.Thread.CurrentThread.CurrentCulture)
        ' The cursor must be back to Default once the export has ended.
        Assert.AreEqual(Cursors.Default, f.Cursor)
    End Sub

    <Test>
    Public Sub PasteFillsRowsAndCutMovesThem()
        ' The fourth line uses a comma as its decimal mark, so it is expected to be refused.
        Clipboard.SetText("1.5" & vbCrLf & "2.5" & vbCrLf & "3.5" & vbCrLf & "4,5" & vbCrLf)
        f.fg_inputtoxdata.Select(1, 1)
        f.fg_inputtoxdata.StartEditing()
        f.C1Command14.PerformClick()
        f.fg_inputtoxdata.FinishEditing()
        ' The lambda reads the table again on each call, so later calls see the rows after the cut
        ' and the paste.
        Dim values = Function() f.Projdat.Tables(0).Rows.Cast(Of DataRow)().Take(12).Select(Function(r) r(1)).ToArray()
        ' The first three lines fill table rows 0 to 2, and the refused line leaves row 3 empty
        ' and puts a decimal separator message in the status bar.
        Assert.AreEqual({1.5, 2.5, 3.5, DBNull.Value}, values().Take(4).ToArray())
        StringAssert.Contains("decimal seperator", f.StatusBar1.Panels(2).Text)
        f.fg_inputtoxdata.Select(1, 1, 3, 1)
        f.C1Command12.PerformClick()
        ' Cutting grid rows 1 to 3 puts their three values on the clipboard, each followed by a
        ' line break.
        Assert.AreEqual("1.5" & vbCrLf & "2.5" & vbCrLf & "3.5" & vbCrLf, Clipboard.GetText())
        f.fg_inputtoxdata.Select(10, 1)
        f.C1Command14.PerformClick()
        ' Grid row 10 is table row 9, so the paste fills table rows 9 to 11 and row 8 stays empty.
        Assert.AreEqual({DBNull.Value, 1.5, 2.5, 3.5}, values().Skip(8).ToArray())
    End Sub

    <Test>
    Public Sub NonNumericToxicityEntryIsRefused()
        f.fg_inputtoxdata.Select(1, 1)
        f.fg_inputtoxdata.StartEditing()
        f.fg_inputtoxdata.Editor.Text = "abc"
        f.fg_inputtoxdata.FinishEditing()
        ' The refused text leaves the cell DBNull and only a status message is shown.
        Assert.AreEqual(DBNull.Value, f.Projdat.Tables(0).Rows(0)(1))
        Assert.AreEqual("Please enter only numeric values", f.StatusBar1.Panels(2).Text)
    End Sub

    <Test>
    Public Sub ChartMenusSetTitleAndAxes()
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' With de-DE the comma is the decimal mark, so "-0,5" must be read as -0.5.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Answer(New Action(Of Form)(Sub(dlg)
                                           Dim axes As ETX.frm_axes = CType(dlg, ETX.frm_axes)
                                           axes.CheckBox1.Checked = False
                                           axes.TextBox1.Text = "-0,5"
                                           axes.TextBox2.Text = "3"
                                           axes.Button1.PerformClick()
                                       End Sub))
            f.C1Command8.PerformClick(f.C1Chart2)
            Answer(New Action(Of Form)(Sub(dlg)
                                           ' The placeholder "<type>" is replaced by the ComboBox2
                                           ' text, set to "EC50" before the click.
                                           CType(dlg, ETX.input).TextBox1.Text = "Histogram of <type>"
                                           CType(dlg, ETX.input).Button1.PerformClick()
                                       End Sub))
            f.ComboBox2.Text = "EC50"
            f.C1Command6.PerformClick(f.C1Chart3)
            Assert.AreEqual("Histogram of EC50", f.C1Chart3.Header.Text)
            Assert.AreEqual({-0.5, 3.0}, {f.C1Chart2.ChartArea.AxisX.Min, f.C1Chart2.ChartArea.AxisX.Max})
            ' Setting a minimum by hand turns AutoMin off.
            Assert.IsFalse(f.C1Chart2.ChartArea.AxisX.AutoMin)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub
    <Test>
    Public Sub SortOrdersTheToxicityDataByValueOrByLabel()
        ' Sorting by value gives 10 (C), 20 (A), 30 (B); sorting by label then reorders these rows
        ' to A, B, C.
        Toxicity(f, {30, 10, 20})
        f.Projdat.Tables(0).Rows(0)(2) = "B"
        f.Projdat.Tables(0).Rows(1)(2) = "C"
        f.Projdat.Tables(0).Rows(2)(2) = "A"
        f.C1Command29.PerformClick()
        Assert.AreEqual({10, 20, 30}, f.Projdat.Tables(0).Rows.Cast(Of DataRow)().Take(3).Select(Function(r) CDbl(r(1))).ToArray())
        f.C1Command28.PerformClick()
        Assert.AreEqual({"A", "B", "C"}, f.Projdat.Tables(0).Rows.Cast(Of DataRow)().Take(3).Select(Function(r) r(2)).ToArray())
        ' Sorting keeps all 200 rows of the table, empty ones included.
        Assert.AreEqual(200, f.Projdat.Tables(0).Rows.Count)
    End Sub

    <Test>
    Public Sub AboutShowsTheVersion()
        Dim shown As String = Nothing
        Answer(New Action(Of Form)(Sub(dlg)
                                       shown = CType(dlg, ETX.frm_about).Label1.Text
                                       ' The text is read before the dialog is closed, because
                                       ' reading it is the only way to see what the dialog showed.
                                       dlg.Close()
                                   End Sub))
        f.C1Command11.PerformClick()
        Assert.AreEqual("ETX 2.3", shown)
    End Sub
End Class
