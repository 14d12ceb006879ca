Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Chart

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The lookup tables of the fraction affected (paf5c, paf50c, paf95c) that loadHC reads from
    ''' the program's database and Go interpolates in.
    ''' </summary>
    Dim hcdata As New etxDataSet

#Region "database"

    ''' <summary>
    ''' Opens the program's database beside the program (ETX.exe), keeps the connection open for the
    ''' preferences and loads the paf tables. Returns "OK", or the error's message.
    ''' </summary>
    Private Function loadHC() As String
        Try
            conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & System.IO.Path.Combine(System.IO.Path.GetDirectoryName(GetType(Form1).Assembly.Location), "etx.mdb")
            conn.Open()
            Dim da As New OleDb.OleDbDataAdapter("SELECT * FROM paf5c ORDER BY n", conn)
            da.Fill(hcdata.paf5c)
            da = New OleDb.OleDbDataAdapter("SELECT * FROM paf50c ORDER BY n", conn)
            da.Fill(hcdata.paf50c)
            da = New OleDb.OleDbDataAdapter("SELECT * FROM paf95c ORDER BY n", conn)
            da.Fill(hcdata.paf95c)
            Return "OK"
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    Private Function readPref(ByVal key As String) As String
        Dim cmd As New OleDb.OleDbCommand("SELECT Value FROM Preferences WHERE Preference = ?", conn)
        cmd.Parameters.AddWithValue("?", key)
        Dim v As Object = cmd.ExecuteScalar()
        If v Is Nothing OrElse v Is DBNull.Value Then Return ""
        Return CStr(v)
    End Function

    ''' <summary>
    ''' Reads the stored chart preferences and the export folder, resets the chart settings that no
    ''' dialog stores, and applies them to the charts.
    ''' </summary>
    Private Sub getPrefs()
        SSD_title = readPref("SSD_title")
        SSD_tfont = readPref("SSD_title_font")
        SSD_xaxis = readPref("SSD_xaxis")
        SSD_yaxis = readPref("SSD_yaxis")
        SSD_lfont = readPref("SSD_axis_font")
        SSD_linecol = readPref("SSD_line_color")
        freq_title = readPref("freq_title")
        freq_tfont = readPref("freq_title_font")
        freq_xaxis = readPref("freq_xaxis")
        freq_yaxis = readPref("freq_yaxis")
        freq_lfont = readPref("freq_axis_font")
        freq_linecol = readPref("freq_line_color")
        freq_barcol = readPref("freq_bar_color")
        JPC_title = readPref("JPC_title")
        JPC_tfont = readPref("JPC_title_font")
        JPC_xaxis = readPref("JPC_xaxis")
        JPC_yaxis = readPref("JPC_yaxis")
        JPC_lfont = readPref("JPC_axis_font")
        JPC_linecol = readPref("JPC_line_color")
        exportLocation = readPref("exportLocation")
        SSD_showlegend = "true"
        SSD_xmin = "auto" : SSD_xmax = "auto" : SSD_xspacing = "auto"
        SSD_ymin = "auto" : SSD_ymax = "auto" : SSD_yspacing = "auto"
        JPC_xmin = "auto" : JPC_xmax = "auto" : JPC_xspacing = "auto"
        JPC_ymin = "auto" : JPC_ymax = "auto" : JPC_yspacing = "auto"
        refreshprefs()
    End Sub

    Private Sub C1Command19_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command19.Click
        Dim prefs As New Preferences
        prefs.cn = conn
        If prefs.ShowDialog() = Windows.Forms.DialogResult.OK Then getPrefs()
        prefs.Dispose()
    End Sub

#End Region

#Region "calculation"

    Private Sub C1Command18_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command18.Click
        Go()
    End Sub

    ''' <summary>
    ''' Fits the normal distribution to the log10 toxicity data and fills the result grids, the
    ''' charts and the output nodes. With fewer than two values the output stays empty.
    ''' </summary>
    Private Sub Go()
        Dim toxrows() As DataRow = Projdat.Tables(0).Select("Column2 > 0")
        Dim n As Integer = toxrows.Length
        outputnode.Nodes.Clear()
        outputnode.ForeColor = Color.Gray
        output = False
        full = False

        ' The preview shows the log values at their plotting positions.
        Dim x(n - 1), hazen(n - 1) As Double
        For i = 0 To n - 1
            x(i) = Math.Log10(toxrows(i)("Column2"))
            hazen(i) = (i + 0.5) / n
        Next
        Dim sorted() As Double = CType(x.Clone(), Double())
        Array.Sort(sorted)
        setSeries(C1Chart1.ChartGroups.Group0.ChartData.SeriesList(0), sorted, hazen)
        If n < 2 Then
            Timer1.Start()
            StatusBarPanel1.Text = "Please enter at least two toxicity values to calculate results"
            Exit Sub
        End If
        If CheckBox1.Checked = True And n > 10 Then
            Timer1.Start()
            StatusBarPanel1.Text = "The small sample method takes at most 10 toxicity values"
            Exit Sub
        End If
        If CheckBox1.Checked = True And Not IsNumeric(TextBox7.Text) Then
            Timer1.Start()
            StatusBarPanel1.Text = "Please enter a standard deviation for the small sample method"
            Exit Sub
        End If

        Dim mean, sd As Double
        meanSd(x, mean, sd)

        If CheckBox1.Checked = True Then
            smallSample(mean, n)
            outputnode.Nodes.Add("Small sample").Tag = Panel11
            finishOutput()
            Exit Sub
        End If

        C1FlexGrid1(1, 1) = Math.Round(mean, 4)
        C1FlexGrid1(2, 1) = Math.Round(sd, 4)
        C1FlexGrid1(3, 1) = n

        ' Hazardous concentrations: K where the median, lower and upper tables reach 5% and 50%.
        Dim p5() As Double = pafRow(hcdata.paf5c, n)
        Dim p50() As Double = pafRow(hcdata.paf50c, n)
        Dim p95() As Double = pafRow(hcdata.paf95c, n)
        Dim kHC5 As Double = hazardous(C1FlexGrid2, p5, p50, p95, 5, mean, sd)
        Dim kHC50 As Double = hazardous(C1FlexGrid9, p5, p50, p95, 50, mean, sd)
        fractions(C1FlexGrid8, p5, p50, p95, kHC5)
        fractions(C1FlexGrid10, p5, p50, p95, kHC50)

        ' Goodness of fit of the log toxicity data.
        Dim z(n - 1) As Double
        For i = 0 To n - 1
            z(i) = Math.Min(Math.Max(phi((sorted(i) - mean) / sd), 0.000000000000001), 0.999999999999999)
        Next
        Dim ad, dplus, dmin, cm As Double
        For i = 1 To n
            ad += (2 * i - 1) * (Math.Log(z(i - 1)) + Math.Log(1 - z(n - i)))
            dplus = Math.Max(dplus, i / n - z(i - 1))
            dmin = Math.Max(dmin, z(i - 1) - (i - 1) / n)
            cm += (z(i - 1) - (2 * i - 1) / (2 * n)) ^ 2
        Next
        dbl_AD = (-n - ad / n) * (1 + 0.75 / n + 2.25 / n ^ 2)
        dbl_KS = Math.Max(dplus, dmin) * (Math.Sqrt(n) - 0.01 + 0.85 / Math.Sqrt(n))
        dbl_CM = (cm + 1 / (12 * n)) * (1 + 0.5 / n)
        normality(C1FlexGrid3, dbl_AD)
        normality(C1FlexGrid5, dbl_KS)
        normality(C1FlexGrid6, dbl_CM)
        stat_ad.Text = Math.Round(dbl_AD, 4) : n_ad.Text = n
        stat_ks.Text = Math.Round(dbl_KS, 4) : n_ks.Text = n
        stat_cm.Text = Math.Round(dbl_CM, 4) : n_cm.Text = n
        Calcdat.Tables("GOF_tox").Clear()
        Calcdat.Tables("GOF_tox").Rows.Add(dbl_AD, dbl_KS, dbl_CM)

        ' SSD curve with the data points, one series per label when a label collection is active.
        Dim ssd As DataTable = Calcdat.Tables("SSD")
        ssd.Clear()
        Dim xlo As Double = Math.Min(mean - 3 * sd, sorted(0))
        Dim xhi As Double = Math.Max(mean + 3 * sd, sorted(n - 1))
        For i = 0 To 100
            Dim xv As Double = xlo + (xhi - xlo) * i / 100
            ssd.Rows.Add(xv, phi((xv - mean) / sd))
        Next
        Dim ssdlist As SeriesList = C1Chart2.ChartGroups.Group0.ChartData.SeriesList
        setSeries(ssdlist(0), column(ssd, 0), column(ssd, 1))
        While ssdlist.Count > 1
            ssdlist.RemoveAt(1)
        End While
        Dim order() As Integer = Enumerable.Range(0, n).ToArray()
        Array.Sort(CType(x.Clone(), Double()), order)
        Dim groups As New List(Of DataRow)
        If actlabel = True Then groups.AddRange(Projdat.Tables(2).Select("Label is not null", "Row"))
        Dim names As List(Of String) = groups.Select(Function(r) CStr(r("Label"))).ToList()
        groups.Add(Nothing)
        For Each g As DataRow In groups
            Dim gx As New List(Of Double), gy As New List(Of Double)
            For i = 0 To n - 1
                Dim lbl As String = If(IsDBNull(toxrows(order(i))("Column3")), Nothing, CStr(toxrows(order(i))("Column3")))
                If If(g Is Nothing, Not names.Contains(lbl), lbl = g("Label")) Then
                    gx.Add(sorted(i)) : gy.Add(hazen(i))
                End If
            Next
            If gx.Count = 0 Then Continue For
            Dim s As ChartDataSeries = ssdlist.AddNewSeries()
            setSeries(s, gx.ToArray(), gy.ToArray())
            s.LineStyle.Pattern = LinePatternEnum.None
            s.SymbolStyle.Shape = SymbolShapeEnum.Dot
            s.SymbolStyle.Color = Color.Blue
            s.Label = If(g Is Nothing, If(actlabel, "Other", "Toxicity data"), g("Label"))
            If g IsNot Nothing Then
                If Not IsDBNull(g("Color")) Then s.SymbolStyle.Color = Color.FromName(g("Color"))
                If Not IsDBNull(g("Symbol")) Then s.SymbolStyle.Shape = [Enum].Parse(GetType(SymbolShapeEnum), g("Symbol"))
            End If
        Next

        ' Histogram of the log data with the fitted density scaled to the counts.
        Dim bins As Integer = 1 + Math.Ceiling(Math.Log(n, 2))
        Dim width As Double = (sorted(n - 1) - sorted(0)) / bins
        If width = 0 Then width = 1
        Dim bx(bins - 1), by(bins - 1) As Double
        For i = 0 To bins - 1
            bx(i) = sorted(0) + (i + 0.5) * width
        Next
        For Each v As Double In sorted
            by(Math.Min(Math.Floor((v - sorted(0)) / width), bins - 1)) += 1
        Next
        setSeries(C1Chart3.ChartGroups.Group1.ChartData.SeriesList(0), bx, by)
        Dim dx(100), dy(100) As Double
        For i = 0 To 100
            dx(i) = sorted(0) - width + (sorted(n - 1) - sorted(0) + 2 * width) * i / 100
            dy(i) = n * width * Math.Exp(-((dx(i) - mean) / sd) ^ 2 / 2) / (sd * Math.Sqrt(2 * Math.PI))
        Next
        setSeries(C1Chart3.ChartGroups.Group0.ChartData.SeriesList(0), dx, dy)

        outputnode.Nodes.Add("Goodness of fit").Tag = Panel4
        outputnode.Nodes.Add("Hazardous concentrations").Tag = pnl_stats
        outputnode.Nodes.Add("SSD graph").Tag = Panel6
        outputnode.Nodes.Add("Histogram").Tag = Panel9

        ' Fraction affected at the single PEC; without one the grid stays empty.
        TextBox2.Text = ""
        Label42.Visible = False
        For i = 1 To 3
            C1FlexGrid11(i, 1) = Nothing
        Next
        If TextBox1.Text <> "" Then
            Dim k As Double = (Math.Log10(CDbl(TextBox1.Text)) - mean) / sd
            TextBox2.Text = Math.Round(k, 4)
            Label42.Visible = Math.Abs(k) > 5
            If Math.Abs(k) <= 5 Then
                C1FlexGrid11(1, 1) = Math.Round(pafAt(p5, k), 4)
                C1FlexGrid11(2, 1) = Math.Round(pafAt(p50, k), 4)
                C1FlexGrid11(3, 1) = Math.Round(pafAt(p95, k), 4)
            End If
        End If

        ' Exposure data: scaled distribution, expected ecological risk and joint probability curve.
        Dim exprows() As DataRow = Projdat.Tables(1).Select("Column2 > 0")
        If exprows.Length >= 2 Then
            full = True
            Dim ex(exprows.Length - 1) As Double
            For i = 0 To ex.Length - 1
                ex(i) = Math.Log10(exprows(i)("Column2"))
            Next
            Dim meanExp, sdExp As Double
            meanSd(ex, meanExp, sdExp)
            Dim smean As Double = (meanExp - mean) / sd
            Dim ssdv As Double = sdExp / sd
            C1FlexGrid12(1, 1) = Math.Round(smean, 4)
            C1FlexGrid12(2, 1) = Math.Round(ssdv, 4)
            C1FlexGrid12(3, 1) = Math.Round(phi(smean / Math.Sqrt(1 + ssdv ^ 2)), 4)
            Dim jpc As DataTable = Calcdat.Tables("JPC")
            jpc.Clear()
            For i = 0 To 100
                Dim zv As Double = -4 + 8 * i / 100
                jpc.Rows.Add(phi(zv), 1 - phi((mean + sd * zv - meanExp) / sdExp))
            Next
            setSeries(C1Chart4.ChartGroups.Group0.ChartData.SeriesList(0), column(jpc, 0), column(jpc, 1))

            Array.Sort(ex)
            Dim a As Double
            For i = 1 To ex.Length
                a += (2 * i - 1) * (Math.Log(Math.Max(phi((ex(i - 1) - meanExp) / sdExp), 0.000000000000001)) + Math.Log(Math.Max(1 - phi((ex(ex.Length - i) - meanExp) / sdExp), 0.000000000000001)))
            Next
            dbl_AD_exp = (-ex.Length - a / ex.Length) * (1 + 0.75 / ex.Length + 2.25 / ex.Length ^ 2)
            normality(C1FlexGrid13, dbl_AD_exp)
            stat_ad_exp.Text = Math.Round(dbl_AD_exp, 4) : n_ad_exp.Text = ex.Length
            Calcdat.Tables("GOF_exp").Clear()
            Calcdat.Tables("GOF_exp").Rows.Add(dbl_AD_exp)
        Else
            For i = 1 To 4
                If i < 4 Then C1FlexGrid12(i, 1) = Nothing
                C1FlexGrid13(i, 2) = Nothing
            Next
            stat_ad_exp.Text = ""
            n_ad_exp.Text = ""
        End If
        If full Or TextBox1.Text <> "" Then outputnode.Nodes.Add("Fraction affected").Tag = Panel8
        If full Then outputnode.Nodes.Add("Joint probability curve").Tag = Panel10
        finishOutput()
    End Sub

    Private Sub finishOutput()
        output = True
        outputnode.ForeColor = Color.Black
        For Each nd As TreeNode In outputnode.Nodes
            nd.ImageIndex = 4
            nd.SelectedImageIndex = 4
        Next
        outputnode.Expand()
        If outputnode.Nodes.Count > 1 Then TreeView1.SelectedNode = outputnode.Nodes(1) Else TreeView1.SelectedNode = outputnode.Nodes(0)
    End Sub

    ''' <summary>
    ''' Small sample method with a known standard deviation: HD5 = mean - 1.645 sd, its limits
    ''' -/+ 1.645 sd/sqrt(n), and the extrapolation factors 10^mean / HD.
    ''' </summary>
    Private Sub smallSample(ByVal mean As Double, ByVal n As Integer)
        Dim sigma As Double = CDbl(TextBox7.Text)
        C1FlexGrid14(1, 1) = Math.Round(mean, 4)
        C1FlexGrid14(2, 1) = n
        C1FlexGrid14(3, 1) = sigma
        Dim hd As Double = mean - 1.645 * sigma
        Dim d As Double = 1.645 * sigma / Math.Sqrt(n)
        Dim logs() As Double = {hd - d, hd, hd + d}
        For i = 0 To 2
            C1FlexGrid15(i + 1, 1) = signif(10 ^ logs(i))
            C1FlexGrid15(i + 1, 2) = signif(10 ^ (mean - logs(i)))
        Next
    End Sub

    ''' <summary>
    ''' Fills a hazardous concentration grid for the given percentage and returns the K of its
    ''' median estimate (NaN when it falls outside -5..5).
    ''' </summary>
    Private Function hazardous(ByVal grid As C1FlexGrid, ByVal p5() As Double, ByVal p50() As Double, ByVal p95() As Double, ByVal pct As Double, ByVal mean As Double, ByVal sd As Double) As Double
        Dim ks() As Double = {pafK(p95, pct), pafK(p50, pct), pafK(p5, pct)}
        For i = 0 To 2
            If Double.IsNaN(ks(i)) Then
                grid(i + 1, 1) = "not available"
                grid(i + 1, 2) = Nothing
            Else
                grid(i + 1, 1) = signif(10 ^ (mean + ks(i) * sd))
                grid(i + 1, 2) = Math.Round(mean + ks(i) * sd, 4)
            End If
        Next
        If Double.IsNaN(ks(0)) Or Double.IsNaN(ks(2)) Then
            grid(4, 1) = "not available"
        Else
            grid(4, 1) = Math.Round((ks(2) - ks(0)) * sd, 4)
        End If
        Return ks(1)
    End Function

    ''' <summary>Fills the lower, median and upper fraction affected (%) at K.</summary>
    Private Sub fractions(ByVal grid As C1FlexGrid, ByVal p5() As Double, ByVal p50() As Double, ByVal p95() As Double, ByVal k As Double)
        Dim rows()() As Double = {p5, p50, p95}
        For i = 0 To 2
            If Double.IsNaN(k) Then grid(i + 1, 1) = "not available" Else grid(i + 1, 1) = Math.Round(pafAt(rows(i), k), 4)
        Next
    End Sub

    ''' <summary>Column 2 says "yes" (green) where the statistic is below the critical value.</summary>
    Private Sub normality(ByVal grid As C1FlexGrid, ByVal stat As Double)
        For i = 1 To 4
            Dim ok As Boolean = stat < CDbl(grid(i, 1))
            grid(i, 2) = If(ok, "yes", "no")
            grid.GetCellRange(i, 2).Style = grid.Styles(If(ok, "green", "red"))
        Next
    End Sub

    ''' <summary>
    ''' The row of a paf table for sample size n, interpolated linearly between the rows around n;
    ''' element j holds the fraction affected (%) at K = -5 + 0.5 j.
    ''' </summary>
    Private Function pafRow(ByVal tbl As DataTable, ByVal n As Integer) As Double()
        Dim lo As DataRow = Nothing, hi As DataRow = Nothing
        For Each r As DataRow In tbl.Rows
            If r("n") <= n Then lo = r
            If r("n") >= n And hi Is Nothing Then hi = r
        Next
        If hi Is Nothing Then hi = lo
        Dim f As Double = 0
        If hi("n") <> lo("n") Then f = (n - lo("n")) / (hi("n") - lo("n"))
        Dim v(20) As Double
        For j = 0 To 20
            Dim c As String = CStr(-50 + 5 * j)
            v(j) = lo(c) + f * (hi(c) - lo(c))
        Next
        Return v
    End Function

    Private Function pafAt(ByVal v() As Double, ByVal k As Double) As Double
        Dim pos As Double = (k + 5) / 0.5
        Dim j As Integer = Math.Min(Math.Floor(pos), 19)
        Return v(j) + (pos - j) * (v(j + 1) - v(j))
    End Function

    ''' <summary>The K where the row reaches pct, or NaN when that lies outside -5..5.</summary>
    Private Function pafK(ByVal v() As Double, ByVal pct As Double) As Double
        For j = 0 To 19
            If v(j) <= pct And pct <= v(j + 1) Then
                If v(j + 1) = v(j) Then Return -5 + 0.5 * j
                Return -5 + 0.5 * (j + (pct - v(j)) / (v(j + 1) - v(j)))
            End If
        Next
        Return Double.NaN
    End Function

    Private Sub meanSd(ByVal x() As Double, ByRef mean As Double, ByRef sd As Double)
        mean = x.Average()
        Dim m As Double = mean
        sd = Math.Sqrt(x.Sum(Function(v) (v - m) ^ 2) / (x.Length - 1))
    End Sub

    ''' <summary>Standard normal distribution function (erfc approximation, error below 1.2e-7).</summary>
    Private Function phi(ByVal z As Double) As Double
        Dim x As Double = Math.Abs(z) / Math.Sqrt(2)
        Dim t As Double = 1 / (1 + 0.5 * x)
        Dim erfc As Double = t * Math.Exp(-x * x - 1.26551223 + t * (1.00002368 + t * (0.37409196 + t * (0.09678418 + t * (-0.18628806 + t * (0.27886807 + t * (-1.13520398 + t * (1.48851587 + t * (-0.82215223 + t * 0.17087277)))))))))
        If z >= 0 Then Return 1 - erfc / 2 Else Return erfc / 2
    End Function

    Private Function signif(ByVal v As Double) As Double
        Return CDbl(v.ToString("G4"))
    End Function

    Private Function column(ByVal tbl As DataTable, ByVal c As Integer) As Double()
        Return tbl.Rows.Cast(Of DataRow)().Select(Function(r) CDbl(r(c))).ToArray()
    End Function

    Private Sub setSeries(ByVal s As ChartDataSeries, ByVal xs() As Double, ByVal ys() As Double)
        s.X.CopyDataIn(xs)
        s.Y.CopyDataIn(ys)
    End Sub

#End Region

#Region "input and navigation"

    ''' <summary>Shows the panel of the selected node and hides the others.</summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Dim show As Panel = e.Node.Tag
        If e.Node Is TreeView1.Nodes(0).Nodes(0).Nodes(0) Then show = pnl_inptox
        If e.Node Is TreeView1.Nodes(0).Nodes(0).Nodes(1) Then show = pnl_envconc
        If show Is Nothing Then Exit Sub
        For Each p As Panel In New Panel() {pnl_inptox, pnl_envconc, Panel4, pnl_stats, Panel6, Panel9, Panel8, Panel10, Panel11}
            p.Visible = p Is show
        Next
        show.PerformLayout()
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        TextBox7.Enabled = CheckBox1.Checked
        ComboBox5.Enabled = CheckBox1.Checked
        If donot = False Then
            edited = True
            TreeView1.Nodes(0).Nodes(0).Nodes(1).ForeColor = If(CheckBox1.Checked, Color.Gray, Color.Black)
        End If
    End Sub

    ''' <summary>
    ''' Standard deviations from the median safety factors 5.7 (birds) and 3.8 (mammals) for all
    ''' pesticides, sd = log10(factor) / 1.645. The other entries leave the box to the user.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        If ComboBox5.SelectedIndex = 1 Then TextBox7.Text = CStr(0.46)
        If ComboBox5.SelectedIndex = 4 Then TextBox7.Text = CStr(0.35)
    End Sub

    Private Sub TextBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.Enter Then Go()
    End Sub

    Private Sub Timer1_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles Timer1.Elapsed
        ' SynchronizingObject is the form, so this runs on the UI thread.
        StatusBarPanel1.Text = ""
        Timer1.Stop()
    End Sub

#End Region

#Region "commands"

    Private Sub C1Command2_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command2.Click
        Open()
    End Sub

    Private Sub C1Command4_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command4.Click
        Save(True)
    End Sub

    ''' <summary>
    ''' The input grid on view, with an open edit ended, and its table, or Nothing while an output
    ''' panel shows.
    ''' </summary>
    Private Function gridInView(ByRef tbl As DataTable) As C1FlexGrid
        Dim fg As C1FlexGrid = Nothing
        If pnl_inptox.Visible Then tbl = Projdat.Tables(0) : fg = fg_inputtoxdata
        If pnl_envconc.Visible Then tbl = Projdat.Tables(1) : fg = fg_expdata
        If fg IsNot Nothing Then fg.FinishEditing()
        Return fg
    End Function

    ''' <summary>Input changes clear the output, as an edit in the grids does.</summary>
    Private Function inputChanging() As Boolean
        If output = True Then
            If MsgBox("Changing your input data now will clear your output data, do you want to continue?", MsgBoxStyle.YesNo, "Changing input data") = MsgBoxResult.No Then Return False
            outputnode.Nodes.Clear()
            outputnode.ForeColor = Color.Gray
            output = False
        End If
        edited = True
        Return True
    End Function

    Private Sub C1Command13_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command13.Click, C1Command12.Click
        Dim tbl As DataTable = Nothing
        Dim fg As C1FlexGrid = gridInView(tbl)
        If fg Is Nothing Then Exit Sub
        Dim sel As CellRange = fg.Selection
        Dim text As New System.Text.StringBuilder
        For r = Math.Max(sel.r1, 1) To sel.r2
            For c = sel.c1 To sel.c2
                text.Append(Convert.ToString(tbl.Rows(r - 1)(c)))
                If c < sel.c2 Then text.Append(vbTab)
            Next
            text.Append(vbCrLf)
        Next
        Clipboard.SetText(text.ToString())
        If sender Is C1Command12 Then clearCells()
    End Sub

    Private Sub C1Command15_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command15.Click
        clearCells()
    End Sub

    ''' <summary>Clears the selected cells of the grid on view; the row numbers stay.</summary>
    Private Sub clearCells()
        Dim tbl As DataTable = Nothing
        Dim fg As C1FlexGrid = gridInView(tbl)
        If fg Is Nothing OrElse Not inputChanging() Then Exit Sub
        Dim sel As CellRange = fg.Selection
        For r = Math.Max(sel.r1, 1) To sel.r2
            For c = Math.Max(sel.c1, 1) To sel.c2
                tbl.Rows(r - 1)(c) = DBNull.Value
            Next
        Next
    End Sub

    ''' <summary>
    ''' Pastes lines of tab-separated cells, as copied from a spreadsheet, from the current cell
    ''' on. Values that are not positive numbers, or hold the other decimal separator, are left out,
    ''' with the status bar message.
    ''' </summary>
    Private Sub C1Command14_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command14.Click
        Dim tbl As DataTable = Nothing
        Dim fg As C1FlexGrid = gridInView(tbl)
        If fg Is Nothing OrElse Not Clipboard.ContainsText() OrElse Not inputChanging() Then Exit Sub
        paste = True
        ' The separator that typing refuses (see ValidateEdit) is refused here too.
        Dim foreign As String = If(Mid(1.1.ToString, 2, 1) = ",", ".", ",")
        Dim lines() As String = Clipboard.GetText().Replace(vbCr, "").TrimEnd(vbLf).Split(vbLf)
        For i = 0 To lines.Length - 1
            Dim cells() As String = lines(i).Split(vbTab)
            For j = 0 To cells.Length - 1
                Dim r As Integer = Math.Max(fg.Row, 1) - 1 + i
                Dim c As Integer = Math.Max(fg.Col, 1) + j
                If r >= tbl.Rows.Count Or c >= tbl.Columns.Count Then Continue For
                Dim cell As String = cells(j).Trim()
                If cell = "" Then
                    tbl.Rows(r)(c) = DBNull.Value
                ElseIf c > 1 Then
                    tbl.Rows(r)(c) = cell
                ElseIf cell.Contains(foreign) Then
                    Timer1.Start()
                    StatusBarPanel1.Text = "Please use the decimal seperator as specified by your regional settings."
                ElseIf IsNumeric(cell) AndAlso CDbl(cell) > 0 Then
                    tbl.Rows(r)(c) = CDbl(cell)
                Else
                    Timer1.Start()
                    StatusBarPanel1.Text = "Please enter only positive numeric values"
                End If
            Next
        Next
        paste = False
    End Sub

    ''' <summary>
    ''' Shows the label collection; with OK the labels become the choices of the label column and
    ''' the SSD chart shows a series per label.
    ''' </summary>
    Private Sub C1Command20_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command20.Click
        Dim frm As New frm_labels
        Dim labels As DataTable = Projdat.Tables(2).Copy()
        frm.DataGridView1.DataSource = labels
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Projdat.Tables(2).Clear()
            For Each r As DataRow In labels.Rows
                Projdat.Tables(2).ImportRow(r)
            Next
            edited = True
            applyLabels(True)
        End If
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Activates the label collection (when it holds labels) or ends it: active labels are the
    ''' choices of the label column and the SSD chart redraws with a series per label.
    ''' </summary>
    Private Sub applyLabels(ByVal active As Boolean)
        Dim names() As String = Projdat.Tables(2).Select("Label is not null", "Row").Select(Function(r) CStr(r("Label"))).ToArray()
        actlabel = active And names.Length > 0
        Label43.Visible = actlabel
        TextBox3.Visible = actlabel
        Button1.Visible = actlabel
        TextBox3.Text = "User defined"
        fg_inputtoxdata.Cols(2).ComboList = If(actlabel, String.Join("|", names), Nothing)
        refreshprefs()
        If output = True Then Go()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        applyLabels(False)
    End Sub

    Private Sub TextBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Click
        TextBox1.SelectAll()
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            TextBox1_Validated(sender, e)
            Go()
        End If
    End Sub

    ''' <summary>The two unit boxes stay in step, and the chart texts take the unit and type.</summary>
    Private Sub ComboBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.Leave, ComboBox2.Leave, ComboBox4.Leave
        If sender Is ComboBox4 Then ComboBox1.Text = ComboBox4.Text Else ComboBox4.Text = ComboBox1.Text
        refreshprefs()
    End Sub

#End Region

End Class
