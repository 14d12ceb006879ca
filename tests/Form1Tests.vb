Imports System.IO
Imports System.Reflection
Imports System.Threading

<Assembly: Apartment(ApartmentState.STA)>

''' <summary>
''' Drives Form1 as the program joins it: the form is shown under Xvfb, data goes into the tables
''' behind its grids, and the menu commands run through their C1 commands. Dialogs are answered
''' as a user would, by Answer.
''' </summary>
<TestFixture>
Public Class Form1Tests

    Protected f As ETX.Form1
    Private timers As New List(Of System.Windows.Forms.Timer)

    ' Ten toxicity values; the expected figures below were worked out with Python from the same
    ' table row (n = 10) of src/etx.sql by linear interpolation in K, and with SciPy's normal
    ' distribution: log10 mean 1.10379, sd 0.59685.
    Protected ReadOnly ten() As Double = {1.2, 3.5, 4.8, 7.1, 10, 15, 22, 35, 60, 110}

    <SetUp>
    Public Sub ShowForm()
        f = New ETX.Form1()
        f.Show()
        Application.DoEvents()
    End Sub

    <TearDown>
    Public Sub DisposeForm()
        timers.ForEach(Sub(t) t.Dispose())
        f.Dispose()
    End Sub

    Protected Sub Toxicity(ByVal form As ETX.Form1, ByVal values() As Double)
        For i = 0 To values.Length - 1
            form.Projdat.Tables(0).Rows(i)(1) = values(i)
        Next
    End Sub

    ''' <summary>
    ''' Answers the modal dialogs that the next command opens, in turn: a String gives a file
    ''' dialog its file name or presses the message box button of that text; an Action works on
    ''' the program's own dialog.
    ''' </summary>
    Protected Sub Answer(ParamArray replies() As Object)
        Dim queue As New Queue(Of Object)(replies)
        Dim answered As New List(Of Form)
        Dim t As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim dlg As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Modal And Not answered.Contains(x))
                               If dlg Is Nothing Or queue.Count = 0 Then Exit Sub
                               answered.Add(dlg)
                               Dim reply As Object = queue.Dequeue()
                               If TypeOf reply Is Action(Of Form) Then
                                   CType(reply, Action(Of Form))(dlg)
                               ElseIf dlg.GetType().Name = "MessageBoxForm" Then
                                   CType(Find(dlg, Function(c) TypeOf c Is Button AndAlso c.Text = reply), Button).PerformClick()
                               Else
                                   Find(dlg, Function(c) TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown AndAlso c.GetType() Is GetType(ComboBox)).Text = reply
                                   CType(Find(dlg, Function(c) TypeOf c Is Button AndAlso (c.Text = "Save" Or c.Text = "Open")), Button).PerformClick()
                               End If
                           End Sub
        timers.Add(t)
        t.Start()
    End Sub

    Private Function Find(ByVal c As Control, ByVal match As Func(Of Control, Boolean)) As Control
        If match(c) Then Return c
        Return c.Controls.Cast(Of Control)().Select(Function(k) Find(k, match)).FirstOrDefault(Function(k) k IsNot Nothing)
    End Function

    Protected Function Cell(ByVal grid As C1.Win.C1FlexGrid.C1FlexGrid, ByVal col As Integer, ByVal rows As Integer) As Double()
        Return Enumerable.Range(1, rows).Select(Function(r) CDbl(grid(r, col))).ToArray()
    End Function

    <Test>
    Public Sub StartShowsTheProjectTree()
        Dim project As TreeNode = f.TreeView1.Nodes(0)
        Assert.AreEqual("Project NEW", project.Text)
        Assert.AreEqual("Input data", project.Nodes(0).Text)
        Assert.AreEqual({"Input toxicity data", "Input exposure data"}, project.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
        Assert.AreEqual("Output", project.Nodes(1).Text)
        Assert.IsTrue(f.pnl_inptox.Visible)
        Assert.IsFalse(f.pnl_stats.Visible)
    End Sub

    <Test>
    Public Sub GoGivesHazardousConcentrationsAndOutputPanels()
        Toxicity(f, ten)
        f.C1Command18.PerformClick()
        Assert.AreEqual({1.1038, 0.5969, 10}, Cell(f.C1FlexGrid1, 1, 3))
        Assert.That(Cell(f.C1FlexGrid2, 1, 3), [Is].EqualTo({0.2267, 1.145, 3.093}).Within(0.001).Percent)
        Assert.AreEqual(1.1349, CDbl(f.C1FlexGrid2(4, 1)), 0.0001)
        Assert.That(Cell(f.C1FlexGrid9, 1, 3), [Is].EqualTo({5.686, 12.7, 28.36}).Within(0.001).Percent)
        Assert.That(Cell(f.C1FlexGrid8, 1, 3), [Is].EqualTo({0.7112, 5, 19.5077}).Within(0.0002))
        Assert.That(Cell(f.C1FlexGrid10, 1, 3), [Is].EqualTo({30.148, 50, 69.852}).Within(0.0002))
        Dim names = f.TreeView1.Nodes(0).Nodes(1).Nodes.Cast(Of TreeNode)().ToList()
        Assert.AreEqual({"Goodness of fit", "Hazardous concentrations", "SSD graph", "Histogram"}, names.Select(Function(n) n.Text).ToArray())
        f.TreeView1.SelectedNode = names(2)
        Assert.IsTrue(f.Panel6.Visible)
        Assert.IsFalse(f.pnl_stats.Visible Or f.pnl_inptox.Visible)
        Dim ssd = f.C1Chart2.ChartGroups.Group0.ChartData.SeriesList
        Assert.AreEqual(2, ssd.Count)
        Assert.AreEqual(10, ssd(1).X.Length)
        Assert.AreEqual(0.05, ssd(1).Y(0), 0.000001)
    End Sub

    <Test>
    Public Sub GoodnessOfFitSeparatesNormalFromSkewedData()
        Toxicity(f, ten)
        f.C1Command18.PerformClick()
        Assert.AreEqual(0.101, CDbl(f.stat_ad.Text), 0.0001)
        Assert.AreEqual(0.2538, CDbl(f.stat_ks.Text), 0.0001)
        Assert.AreEqual(0.0111, CDbl(f.stat_cm.Text), 0.0001)
        For Each grid In {f.C1FlexGrid3, f.C1FlexGrid5, f.C1FlexGrid6}
            Assert.AreEqual({"yes", "yes", "yes", "yes"}, Enumerable.Range(1, 4).Select(Function(r) grid(r, 2)).ToArray())
        Next
        Assert.AreEqual(0.955, f.C1FlexGrid5(3, 1))
        Toxicity(f, {1, 1, 1, 1, 1, 1, 1, 1, 1, 1000})
        f.C1Command18.PerformClick()
        Assert.AreEqual(3.5208, CDbl(f.stat_ad.Text), 0.0001)
        For Each grid In {f.C1FlexGrid3, f.C1FlexGrid5, f.C1FlexGrid6}
            Assert.AreEqual({"no", "no", "no", "no"}, Enumerable.Range(1, 4).Select(Function(r) grid(r, 2)).ToArray())
        Next
    End Sub

    <Test>
    Public Sub ExposureDataGiveTheExpectedEcologicalRisk()
        Toxicity(f, ten)
        Dim exposure() As Double = {0.5, 0.8, 1.1, 2.0, 2.6}
        For i = 0 To exposure.Length - 1
            f.Projdat.Tables(1).Rows(i)(1) = exposure(i)
        Next
        f.C1Command18.PerformClick()
        Assert.That(Cell(f.C1FlexGrid12, 1, 3), [Is].EqualTo({-1.7289, 0.4875, 0.0601}).Within(0.0001))
        Assert.AreEqual(101, f.C1Chart4.ChartGroups.Group0.ChartData.SeriesList(0).X.Length)
        Assert.AreEqual({"Fraction affected", "Joint probability curve"}, f.TreeView1.Nodes(0).Nodes(1).Nodes.Cast(Of TreeNode)().Skip(4).Select(Function(n) n.Text).ToArray())
    End Sub

    <Test>
    Public Sub FractionAffectedAtThePecAndOutsideTheTables()
        Toxicity(f, ten)
        f.TextBox1.Text = "3"
        f.C1Command18.PerformClick()
        Assert.AreEqual(-1.05, CDbl(f.TextBox2.Text), 0.0001)
        Assert.That(Cell(f.C1FlexGrid11, 1, 3), [Is].EqualTo({4.822, 15.6947, 35.6767}).Within(0.0002))
        Assert.IsFalse(f.Label42.Visible)
        f.TextBox1.Text = "0.000001"
        f.C1Command18.PerformClick()
        f.TreeView1.SelectedNode = f.TreeView1.Nodes(0).Nodes(1).Nodes(4)
        Assert.IsTrue(f.Panel8.Visible And f.Label42.Visible)
        Assert.IsNull(f.C1FlexGrid11(2, 1))
    End Sub

    <Test>
    Public Sub SmallSampleGivesHd5FromThePredefinedSd()
        Toxicity(f, ten)
        f.CheckBox1.Checked = True
        Assert.IsTrue(f.TextBox7.Enabled And f.ComboBox5.Enabled)
        f.ComboBox5.SelectedIndex = 1
        Assert.AreEqual("0.46", f.TextBox7.Text)
        f.C1Command18.PerformClick()
        Assert.That(Cell(f.C1FlexGrid15, 1, 3), [Is].EqualTo({1.282, 2.224, 3.858}).Within(0.001).Percent)
        Assert.That(Cell(f.C1FlexGrid15, 2, 3), [Is].EqualTo({9.908, 5.711, 3.292}).Within(0.001).Percent)
        Assert.AreEqual("Small sample", f.TreeView1.Nodes(0).Nodes(1).Nodes(0).Text)
    End Sub

    <Test>
    Public Sub OneValueLeavesTheOutputEmpty()
        Toxicity(f, {5})
        f.C1Command18.PerformClick()
        Assert.AreEqual(0, f.TreeView1.Nodes(0).Nodes(1).Nodes.Count)
        StringAssert.Contains("at least two", f.StatusBar1.Panels(2).Text)
    End Sub
End Class
