''' <summary>The start and the calculation (Calculate > Go) with its result grids, charts and panels.</summary>
<TestFixture>
Public Class Form1Tests
    Inherits FormFixture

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
        ' With ten values entered, Go fills the first result grid; its third value, 10, matches
        ' the count of values.
        Assert.AreEqual({1.1038, 0.5969, 10}, Cell(f.C1FlexGrid1, 1, 3))
        ' Percent makes the tolerance relative: each value may differ by 0.001 percent of itself.
        Assert.That(Cell(f.C1FlexGrid2, 1, 3), [Is].EqualTo({0.2267, 1.145, 3.093}).Within(0.001).Percent)
        Assert.AreEqual(1.1349, CDbl(f.C1FlexGrid2(4, 1)), 0.0001)
        Assert.That(Cell(f.C1FlexGrid9, 1, 3), [Is].EqualTo({5.686, 12.7, 28.36}).Within(0.001).Percent)
        Assert.That(Cell(f.C1FlexGrid8, 1, 3), [Is].EqualTo({0.7112, 5, 19.5077}).Within(0.0002))
        Assert.That(Cell(f.C1FlexGrid10, 1, 3), [Is].EqualTo({30.148, 50, 69.852}).Within(0.0002))
        Dim names = f.TreeView1.Nodes(0).Nodes(1).Nodes.Cast(Of TreeNode)().ToList()
        Assert.AreEqual({"Goodness of fit", "Hazardous concentrations", "SSD graph", "Histogram"}, names.Select(Function(n) n.Text).ToArray())
        ' Selecting the third output node, "SSD graph", shows Panel6 and hides the statistics and
        ' input panels.
        f.TreeView1.SelectedNode = names(2)
        Assert.IsTrue(f.Panel6.Visible)
        Assert.IsFalse(f.pnl_stats.Visible Or f.pnl_inptox.Visible)
        Dim ssd = f.C1Chart2.ChartGroups.Group0.ChartData.SeriesList
        Assert.AreEqual(2, ssd.Count)
        ' Series 1 plots one point for each of the ten values.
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
        ' Nine ones and one 1000 are far from the fitted distribution, so every test in the three
        ' grids answers "no".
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
            ' Five exposure values go into column 1 of the second table.
            f.Projdat.Tables(1).Rows(i)(1) = exposure(i)
        Next
        f.C1Command18.PerformClick()
        Assert.That(Cell(f.C1FlexGrid12, 1, 3), [Is].EqualTo({-1.7289, 0.4875, 0.0601}).Within(0.0001))
        Assert.AreEqual(101, f.C1Chart4.ChartGroups.Group0.ChartData.SeriesList(0).X.Length)
        ' Exposure data add two output nodes after the first four.
        Assert.AreEqual({"Fraction affected", "Joint probability curve"}, f.TreeView1.Nodes(0).Nodes(1).Nodes.Cast(Of TreeNode)().Skip(4).Select(Function(n) n.Text).ToArray())
        f.Projdat.Tables(1).Clear()
        f.TextBox1.Text = "3"
        ' Once the exposure rows are cleared, the next Go empties the exposure results and their
        ' statistic.
        f.C1Command18.PerformClick()
        Assert.IsNull(f.C1FlexGrid12(3, 1))
        Assert.AreEqual("", f.stat_ad_exp.Text)
    End Sub

    <Test>
    Public Sub FractionAffectedAtThePecAndOutsideTheTables()
        Toxicity(f, ten)
        f.TextBox1.Text = "3"
        f.C1Command18.PerformClick()
        ' With 3 entered, Go gives -1.05 in TextBox2.
        Assert.AreEqual(-1.05, CDbl(f.TextBox2.Text), 0.0001)
        Assert.That(Cell(f.C1FlexGrid11, 1, 3), [Is].EqualTo({4.822, 15.6947, 35.6767}).Within(0.0002))
        Assert.IsFalse(f.Label42.Visible)
        f.TextBox1.Text = ""
        f.C1Command18.PerformClick()
        ' An empty TextBox1 leaves TextBox2 empty and C1FlexGrid11 without a value.
        Assert.AreEqual("", f.TextBox2.Text)
        Assert.IsNull(f.C1FlexGrid11(2, 1))
        f.TextBox1.Text = "0.000001"
        f.C1Command18.PerformClick()
        f.TreeView1.SelectedNode = f.TreeView1.Nodes(0).Nodes(1).Nodes(4)
        ' 0.000001 gives no value in C1FlexGrid11 and shows Label42 on Panel8 instead.
        Assert.IsTrue(f.Panel8.Visible And f.Label42.Visible)
        Assert.IsNull(f.C1FlexGrid11(2, 1))
    End Sub

    <Test>
    Public Sub SmallSampleGivesHd5FromThePredefinedSd()
        Toxicity(f, ten)
        f.CheckBox1.Checked = True
        ' Checking CheckBox1 enables the box and the list that hold the predefined standard
        ' deviation.
        Assert.IsTrue(f.TextBox7.Enabled And f.ComboBox5.Enabled)
        f.C1Command18.PerformClick()
        ' Without a standard deviation, Go builds no output nodes and asks for one in the status
        ' bar.
        Assert.AreEqual(0, f.TreeView1.Nodes(0).Nodes(1).Nodes.Count)
        StringAssert.Contains("standard deviation", f.StatusBar1.Panels(2).Text)
        f.ComboBox5.SelectedIndex = 1
        ' Choosing entry 1 of ComboBox5 fills TextBox7 with 0.46.
        Assert.AreEqual("0.46", f.TextBox7.Text)
        f.C1Command18.PerformClick()
        Assert.That(Cell(f.C1FlexGrid15, 1, 3), [Is].EqualTo({1.282, 2.224, 3.858}).Within(0.001).Percent)
        Assert.That(Cell(f.C1FlexGrid15, 2, 3), [Is].EqualTo({9.908, 5.711, 3.292}).Within(0.001).Percent)
        Assert.AreEqual("Small sample", f.TreeView1.Nodes(0).Nodes(1).Nodes(0).Text)
    End Sub

    <Test>
    Public Sub OneValueLeavesTheOutputEmpty()
        Toxicity(f, ten)
        f.C1Command18.PerformClick()
        For i = 1 To 9
            ' Rows 1 to 9 are cleared, so only the value in row 0 is left.
            f.Projdat.Tables(0).Rows(i)(1) = DBNull.Value
        Next
        f.C1Command18.PerformClick()
        Assert.AreEqual(0, f.TreeView1.Nodes(0).Nodes(1).Nodes.Count)
        StringAssert.Contains("at least two", f.StatusBar1.Panels(2).Text)
        ' With one value the output is emptied and a message asks for at least two, but C1Chart1
        ' still plots that single point.
        Assert.AreEqual(1, f.C1Chart1.ChartGroups.Group0.ChartData.SeriesList(0).X.Length)
    End Sub
End Class
