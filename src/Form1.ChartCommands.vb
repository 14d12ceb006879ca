' Handles the main form's menu and context-menu commands for three charts, and validates edits in
' the input grids. Chart settings (titles, axis labels, fonts, colours, legend flag, axis ranges)
' live in form-level string fields. The dialog handlers update these fields and then push them to
' the charts through refreshprefs. The name of the chart a context menu came from decides which
' fields are touched: C1Chart2 is SSD, C1Chart3 is frequency, and any other source is JPC. Numbers
' and font strings are kept in en-US form, so their conversions run with the thread culture
' switched to en-US and restored afterwards. Grid edits set the edited flag, which the closing
' handler checks before offering to save, and sortTox rebuilds the first project table in sorted
' order.
Imports System.IO
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Chart
Imports C1.Win.C1Command
Imports System.Drawing.Color
Imports System.Drawing.Graphics
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub C1Command1_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command1.Click
        NewProject(False)
    End Sub

    ''' <summary>
    ''' Runs on every close, including the one started by C1Command17. With unsaved edits, Yes saves
    ''' and keeps the form open if Save returns False, No closes without saving, and Cancel keeps
    ''' the form open. Without edits it only asks for confirmation, and any answer but Yes cancels
    ''' the close.
    ''' </summary>
    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim ret As MsgBoxResult
        If edited = True Then
            ret = MsgBox("Do you want to save the current project?", MsgBoxStyle.YesNoCancel, "Closing ETX")
            If ret = MsgBoxResult.Yes Then
                If Save(False) = False Then
                    e.Cancel = True
                End If
            ElseIf ret = MsgBoxResult.Cancel Then
                e.Cancel = True
            Else
            End If
        Else
            ret = MsgBox("Are you sure you want to exit ETX?", MsgBoxStyle.YesNo, "Quit")
            If ret <> MsgBoxResult.Yes Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub C1Command17_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command17.Click
        ' Close raises Form1_Closing, so the save and quit prompts apply to this command as well.
        Me.Close()
    End Sub

    Private Sub C1Command3_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command3.Click
        ' Save gets the same False argument the closing handler passes, but its result is not
        ' checked here.
        Save(False)
        Exit Sub
        On Error GoTo ErrH
ErrH:
        MsgBox("An error occurred while saving the file", MsgBoxStyle.OkOnly, "Error while saving file!")
        Exit Sub
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Validates a cell edit in either input grid before the value is committed; setting e.Cancel
    ''' rejects the new value.
    ''' </summary>
    Private Sub fg_expdata_ValidateEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.ValidateEditEventArgs) Handles fg_expdata.ValidateEdit, fg_inputtoxdata.ValidateEdit
        Dim ret As MsgBoxResult
        ' When output already exists, any edit would make it stale, so the user must agree to
        ' discard it. Agreeing removes the output node's children, greys the node, resets output,
        ' and only then marks the project as edited. Refusing cancels the edit outright.
        If output = True Then
            ret = MsgBox("Changing your input data now will clear your output data, do you want to continue?", MsgBoxStyle.YesNo, "Changing input data")
            If ret = MsgBoxResult.No Then
                e.Cancel = True
            Else
                outputnode.Nodes.Clear()
                outputnode.ForeColor = Color.Gray
                output = False
                edited = True
            End If
        Else
            edited = True
        End If
        ' Only the value column holds numbers; labels are free text.
        If e.Col <> 1 Then Exit Sub
        ' Formats 1.1 in the current culture and takes its second character, which is that
        ' culture's decimal separator; the branch then swaps it for the other one. Example: with
        ' "," as separator, "1,1" gives ",", so decimalchar becomes "." and typing "2.5" is
        ' rejected.
        Dim decimalchar As String = Mid(1.1.ToString, 2, 1)
        If decimalchar = "," Then
            decimalchar = "."
        Else
            decimalchar = ","
        End If
        ' This check does not exit, so the parse below still runs and may replace this status text
        ' with a later message.
        If sender.Editor.Text.Contains(decimalchar) = True Then
            Timer1.Start()
            StatusBarPanel1.Text = "Please use the decimal seperator as specified by your regional settings."
            e.Cancel = True
        End If
        Try
            Dim i As Double
            i = Double.Parse(sender.Editor.Text)
            ' Zero is rejected along with negatives. Any text Double.Parse cannot read, an empty
            ' cell included, lands in the Catch.
            If i <= 0 Then
                Timer1.Start()
                StatusBarPanel1.Text = "Please enter only positive values"
                e.Cancel = True
            End If
        Catch
            Timer1.Start()
            StatusBarPanel1.Text = "Please enter only numeric values"
            e.Cancel = True
        End Try

    End Sub

    ''' <summary>
    ''' Edits the title of the chart the context menu was opened on. The stored title keeps any
    ''' &lt;unit&gt; or &lt;type&gt; placeholders for refreshprefs to fill in, and only OK writes
    ''' the new text back.
    ''' </summary>
    Private Sub C1Command6_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command6.Click
        Dim inptform As New input
        If e.ContextInfo.Source.Name = "C1Chart2" Then
            inptform.Label1.Text = "Enter a title for the selected graph"
            inptform.Name = "SSD graph title"
            inptform.TextBox1.Text = SSD_title
            inptform.ShowDialog()
            If inptform.DialogResult = Windows.Forms.DialogResult.OK Then
                SSD_title = inptform.TextBox1.Text
                refreshprefs()
            End If
        ElseIf e.ContextInfo.Source.Name = "C1Chart3" Then
            inptform.Label1.Text = "Enter a title for the selected graph"
            inptform.Name = "Frequency graph title"
            inptform.TextBox1.Text = freq_title
            inptform.ShowDialog()
            If inptform.DialogResult = Windows.Forms.DialogResult.OK Then
                freq_title = inptform.TextBox1.Text
                refreshprefs()
            End If
        Else
            inptform.Label1.Text = "Enter a title for the selected graph"
            inptform.Name = "JPC graph title"
            inptform.TextBox1.Text = JPC_title
            inptform.ShowDialog()
            If inptform.DialogResult = Windows.Forms.DialogResult.OK Then
                JPC_title = inptform.TextBox1.Text
                refreshprefs()
            End If
        End If


    End Sub

    Private Sub C1Command7_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command7.Click
        ' The context source is converted to C1Chart, so this command works only from a chart's
        ' context menu. The image is rendered at 800 by 600 whatever the size on screen.
        Dim c As C1Chart = e.ContextInfo.Source
        c.SaveImage(System.Drawing.Imaging.ImageFormat.Bmp, New System.Drawing.Size(800, 600))
    End Sub
    ''' <summary>
    ''' Reapplies every stored setting to the three charts. It is the single place where the string
    ''' fields become chart properties, so each settings handler calls it after changing a field.
    ''' </summary>
    Private Sub refreshprefs()
        Dim tempculture As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        ' Font strings and numeric axis limits are stored in en-US form, and the implicit string
        ' conversions below follow the thread culture. So en-US is forced for the whole method and
        ' the saved culture is put back at the end.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        ' Placeholders are filled from the two combo boxes. Example: with ComboBox1 showing
        ' "mg/L", a title "Effect in <unit>" becomes "Effect in mg/L".
        C1Chart2.Header.Text = SSD_title.Replace("<unit>", ComboBox1.Text).Replace("<type>", ComboBox2.Text)
        ' One Font converter is reused for all three charts; it turns a stored string such as
        ' "Arial, 12pt" back into a Font.
        Dim convert As System.ComponentModel.TypeConverter = System.ComponentModel.TypeDescriptor.GetConverter(Font.GetType)
        C1Chart2.Header.Style.Font = convert.ConvertFromString(SSD_tfont)
        ' Line colours are stored as ARGB integers; for example, -65536 gives opaque red.
        C1Chart2.ChartGroups.Group0.ChartData.SeriesList(0).LineStyle.Color = Color.FromArgb(SSD_linecol)
        C1Chart2.ChartArea.AxisX.Text = SSD_xaxis.Replace("<unit>", ComboBox1.Text).Replace("<type>", ComboBox2.Text)
        C1Chart2.ChartArea.AxisY.Text = SSD_yaxis.Replace("<unit>", ComboBox1.Text).Replace("<type>", ComboBox2.Text)
        ' The menu tick follows the saved preference, but the legend appears only when a label
        ' collection is also active. With the preference on and actlabel False, the item stays
        ' ticked and the legend stays hidden.
        C1Command26.Checked = False
        If actlabel = True And SSD_showlegend = "true" Then
            C1Chart2.Legend.Visible = True
            C1Command26.Checked = True
        Else
            C1Chart2.Legend.Visible = False
            If SSD_showlegend = "true" Then
                C1Command26.Checked = True
            End If
        End If

        ' "auto" selects an automatic range. Otherwise the min string is parsed under en-US, so
        ' "0.5" is 0.5, and the max is set in the same branch because C1Command8 writes min and
        ' max together.
        If SSD_xmin = "auto" Then
            C1Chart2.ChartArea.AxisX.AutoMin = True
            C1Chart2.ChartArea.AxisX.AutoMax = True
        Else
            C1Chart2.ChartArea.AxisX.Min = SSD_xmin
            C1Chart2.ChartArea.AxisX.Max = SSD_xmax
        End If
        ' Spacing is handled separately from the range, so a fixed tick interval can go with an
        ' automatic range and the reverse.
        If SSD_xspacing = "auto" Then
            C1Chart2.ChartArea.AxisX.AutoMajor = True
        Else
            C1Chart2.ChartArea.AxisX.UnitMajor = SSD_xspacing
        End If
        If SSD_ymin = "auto" Then
            C1Chart2.ChartArea.AxisY.AutoMin = True
            C1Chart2.ChartArea.AxisY.AutoMax = True
        Else
            C1Chart2.ChartArea.AxisY.Min = SSD_ymin
            C1Chart2.ChartArea.AxisY.Max = SSD_ymax
        End If
        If SSD_yspacing = "auto" Then
            C1Chart2.ChartArea.AxisY.AutoMajor = True
        Else
            C1Chart2.ChartArea.AxisY.UnitMajor = SSD_yspacing
        End If
        'JPC Preferences
        C1Chart4.Header.Text = JPC_title.Replace("<unit>", ComboBox1.Text).Replace("<type>", ComboBox2.Text)
        ' The JPC chart, C1Chart4, gets the same title, font, line colour, label and axis handling
        ' as the SSD chart, except for the legend, which is not touched here.
        C1Chart4.Header.Style.Font = convert.ConvertFromString(JPC_tfont)
        C1Chart4.ChartGroups.Group0.ChartData.SeriesList(0).LineStyle.Color = Color.FromArgb(JPC_linecol)
        C1Chart4.ChartArea.AxisX.Text = JPC_xaxis.Replace("<unit>", ComboBox1.Text).Replace("<type>", ComboBox2.Text)
        C1Chart4.ChartArea.AxisY.Text = JPC_yaxis.Replace("<unit>", ComboBox1.Text).Replace("<type>", ComboBox2.Text)
        If JPC_xmin = "auto" Then
            C1Chart4.ChartArea.AxisX.AutoMin = True
            C1Chart4.ChartArea.AxisX.AutoMax = True
        Else
            C1Chart4.ChartArea.AxisX.Min = JPC_xmin
            C1Chart4.ChartArea.AxisX.Max = JPC_xmax
        End If
        If JPC_xspacing = "auto" Then
            C1Chart4.ChartArea.AxisX.AutoMajor = True
        Else
            C1Chart4.ChartArea.AxisX.UnitMajor = JPC_xspacing
        End If
        If JPC_ymin = "auto" Then
            C1Chart4.ChartArea.AxisY.AutoMin = True
            C1Chart4.ChartArea.AxisY.AutoMax = True
        Else
            C1Chart4.ChartArea.AxisY.Min = JPC_ymin
            C1Chart4.ChartArea.AxisY.Max = JPC_ymax
        End If
        If JPC_yspacing = "auto" Then
            C1Chart4.ChartArea.AxisY.AutoMajor = True
        Else
            C1Chart4.ChartArea.AxisY.UnitMajor = JPC_yspacing
        End If
        'Frequency Preferences
        C1Chart3.Header.Text = freq_title.Replace("<unit>", ComboBox1.Text).Replace("<type>", ComboBox2.Text)
        ' The frequency chart gets no axis range settings here; its limits stay as the chart sets
        ' them.
        C1Chart3.Header.Style.Font = convert.ConvertFromString(freq_tfont)
        C1Chart3.ChartGroups.Group0.ChartData.SeriesList(0).LineStyle.Color = Color.FromArgb(freq_linecol)
        ' Group1 holds the bar series, so it takes the separate bar colour while Group0 takes the
        ' line colour.
        C1Chart3.ChartGroups.Group1.ChartData.SeriesList(0).LineStyle.Color = Color.FromArgb(freq_barcol)
        C1Chart3.ChartArea.AxisX.Text = freq_xaxis.Replace("<unit>", ComboBox1.Text).Replace("<type>", ComboBox2.Text)
        C1Chart3.ChartArea.AxisY.Text = freq_yaxis.Replace("<unit>", ComboBox1.Text).Replace("<type>", ComboBox2.Text)
        System.Threading.Thread.CurrentThread.CurrentCulture = tempculture
    End Sub

    ''' <summary>
    ''' Sets the title font for the chart the context menu came from. The dialog result is not
    ''' checked: on Cancel, FontDialog keeps the font assigned before it was shown, so the stored
    ''' string is written back essentially unchanged.
    ''' </summary>
    Private Sub C1Command16_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command16.Click
        Dim tempculture As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        ' Under en-US, ConvertToString writes the font size with a "." so that refreshprefs, which
        ' also runs under en-US, reads it back the same way.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim fontset As New System.Windows.Forms.FontDialog
        Dim fontstr As String
        fontset.AllowVectorFonts = False
        fontset.AllowVerticalFonts = False
        Dim convert As System.ComponentModel.TypeConverter = System.ComponentModel.TypeDescriptor.GetConverter(Font.GetType)
        If e.ContextInfo.Source.Name = "C1Chart2" Then
            fontset.Font = convert.ConvertFromString(SSD_tfont)
        ElseIf e.ContextInfo.Source.Name = "C1Chart3" Then
            fontset.Font = convert.ConvertFromString(freq_tfont)
        Else
            fontset.Font = convert.ConvertFromString(JPC_tfont)
        End If
        fontset.ShowDialog()
        fontstr = convert.ConvertToString(fontset.Font)
        If e.ContextInfo.Source.Name = "C1Chart2" Then
            SSD_tfont = fontstr
        ElseIf e.ContextInfo.Source.Name = "C1Chart3" Then
            freq_tfont = fontstr
        Else
            JPC_tfont = fontstr
        End If
        fontset.Dispose()
        ' The culture is restored before refreshprefs, which switches it again on its own.
        System.Threading.Thread.CurrentThread.CurrentCulture = tempculture
        refreshprefs()
    End Sub

    ''' <summary>
    ''' Works like the title command, but for x-axis labels. The text may contain &lt;unit&gt; and
    ''' &lt;type&gt;, which refreshprefs fills in.
    ''' </summary>
    Private Sub C1Command21_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command21.Click
        Dim inputform As New input
        If e.ContextInfo.Source.Name = "C1Chart2" Then
            inputform.Label1.Text = "Enter a value for the x-axis label"
            inputform.Name = "SSD x-axis label"
            inputform.TextBox1.Text = SSD_xaxis
            inputform.ShowDialog()
            If inputform.DialogResult = Windows.Forms.DialogResult.OK Then
                SSD_xaxis = inputform.TextBox1.Text
                refreshprefs()
            End If
        ElseIf e.ContextInfo.Source.Name = "C1Chart3" Then
            inputform.Label1.Text = "Enter a value for the x-axis label"
            inputform.Name = "Frequency plot x-axis label"
            inputform.TextBox1.Text = freq_xaxis
            inputform.ShowDialog()
            If inputform.DialogResult = Windows.Forms.DialogResult.OK Then
                freq_xaxis = inputform.TextBox1.Text
                refreshprefs()
            End If
        Else
            inputform.Label1.Text = "Enter a value for the x-axis label"
            inputform.Name = "JPC x-axis label"
            inputform.TextBox1.Text = JPC_xaxis
            inputform.ShowDialog()
            If inputform.DialogResult = Windows.Forms.DialogResult.OK Then
                JPC_xaxis = inputform.TextBox1.Text
                refreshprefs()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Y-axis counterpart of C1Command21; nothing changes unless the dialog returns OK.
    ''' </summary>
    Private Sub C1Command22_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command22.Click
        Dim inputform As New input
        If e.ContextInfo.Source.Name = "C1Chart2" Then
            inputform.Label1.Text = "Enter a value for the y-axis label"
            inputform.Name = "SSD y-axis label"
            inputform.TextBox1.Text = SSD_yaxis
            inputform.ShowDialog()
            If inputform.DialogResult = Windows.Forms.DialogResult.OK Then
                SSD_yaxis = inputform.TextBox1.Text
                refreshprefs()
            End If
        ElseIf e.ContextInfo.Source.Name = "C1Chart3" Then
            inputform.Label1.Text = "Enter a value for the y-axis label"
            inputform.Name = "Frequency plot y-axis label"
            inputform.TextBox1.Text = freq_yaxis
            inputform.ShowDialog()
            If inputform.DialogResult = Windows.Forms.DialogResult.OK Then
                freq_yaxis = inputform.TextBox1.Text
                refreshprefs()
            End If
        Else
            inputform.Label1.Text = "Enter a value for the y-axis label"
            inputform.Name = "JPC y-axis label"
            inputform.TextBox1.Text = JPC_yaxis
            inputform.ShowDialog()
            If inputform.DialogResult = Windows.Forms.DialogResult.OK Then
                JPC_yaxis = inputform.TextBox1.Text
                refreshprefs()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Picks the legend font the same way C1Command16 picks the title font, and stores it in the
    ''' chart's lfont field before the refresh.
    ''' </summary>
    Private Sub C1Command23_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command23.Click
        Dim tempculture As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim fontset As New System.Windows.Forms.FontDialog
        Dim fontstr As String
        fontset.AllowVectorFonts = False
        fontset.AllowVerticalFonts = False
        Dim convert As System.ComponentModel.TypeConverter = System.ComponentModel.TypeDescriptor.GetConverter(Font.GetType)
        If e.ContextInfo.Source.Name = "C1Chart2" Then
            fontset.Font = convert.ConvertFromString(SSD_lfont)
        ElseIf e.ContextInfo.Source.Name = "C1Chart3" Then
            fontset.Font = convert.ConvertFromString(freq_lfont)
        Else
            fontset.Font = convert.ConvertFromString(JPC_lfont)
        End If
        fontset.ShowDialog()
        fontstr = convert.ConvertToString(fontset.Font)
        If e.ContextInfo.Source.Name = "C1Chart2" Then
            SSD_lfont = fontstr
        ElseIf e.ContextInfo.Source.Name = "C1Chart3" Then
            freq_lfont = fontstr
        Else
            JPC_lfont = fontstr
        End If
        fontset.Dispose()
        System.Threading.Thread.CurrentThread.CurrentCulture = tempculture
        refreshprefs()
    End Sub

    ''' <summary>
    ''' Sets the line colour of the chosen chart. As with the font dialogs, Cancel leaves
    ''' ColorDialog.Color at its starting value, so the stored colour is written back unchanged.
    ''' </summary>
    Private Sub C1Command24_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command24.Click
        Dim colorset As New System.Windows.Forms.ColorDialog
        Dim setstr As String
        If e.ContextInfo.Source.Name = "C1Chart2" Then
            colorset.Color = System.Drawing.Color.FromArgb(SSD_linecol)
        ElseIf e.ContextInfo.Source.Name = "C1Chart3" Then
            colorset.Color = System.Drawing.Color.FromArgb(freq_linecol)
        Else
            colorset.Color = System.Drawing.Color.FromArgb(JPC_linecol)
        End If
        colorset.ShowDialog()
        ' ToArgb returns an Integer, which is turned into its decimal string; opaque red becomes
        ' "-65536", and refreshprefs converts it back through Color.FromArgb.
        setstr = colorset.Color.ToArgb
        colorset.Dispose()
        If e.ContextInfo.Source.Name = "C1Chart2" Then
            SSD_linecol = setstr
        ElseIf e.ContextInfo.Source.Name = "C1Chart3" Then
            freq_linecol = setstr
        Else
            JPC_linecol = setstr
        End If
        refreshprefs()
    End Sub

    ''' <summary>
    ''' Only the frequency chart has bars, so this command needs no source check and always edits
    ''' freq_barcol.
    ''' </summary>
    Private Sub C1Command25_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command25.Click
        Dim colorset As New System.Windows.Forms.ColorDialog
        Dim setstr As String
        colorset.Color = System.Drawing.Color.FromArgb(freq_barcol)
        colorset.ShowDialog()
        setstr = colorset.Color.ToArgb
        colorset.Dispose()
        freq_barcol = setstr
        refreshprefs()
    End Sub

    ''' <summary>
    ''' Stores the legend preference as the string "true" or "false", read from the command's
    ''' Checked state at click time. refreshprefs then decides visibility and resets the tick from
    ''' the stored value.
    ''' </summary>
    Private Sub C1Command26_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command26.Click
        If C1Command26.Checked = True Then
            SSD_showlegend = "true"
            ' With no active label collection, turning the preference on still leaves the legend
            ' hidden, so the user is told why.
            If actlabel = False Then
                MsgBox("The legend will be displayed when a label collection is active.", MsgBoxStyle.OkOnly, "Display legend")
            End If
        Else
            SSD_showlegend = "false"
        End If
        refreshprefs()
    End Sub

    ''' <summary>
    ''' Axis dialog for the SSD chart (C1Chart2) or the JPC chart (C1Chart4); from any other chart,
    ''' the frequency chart included, nothing happens. A ticked box means automatic: CheckBox1 is
    ''' the x range, CheckBox2 the x spacing, CheckBox4 the y range and CheckBox3 the y spacing.
    ''' </summary>
    Private Sub C1Command8_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command8.Click, C1Command27.Click
        Dim axisprops As frm_axes = New frm_axes
        If e.ContextInfo.Source.Name = "C1Chart2" Then
            ' Boxes are only ever cleared here, so a setting that is automatic on the chart keeps
            ' whatever initial state frm_axes gives its box.
            If C1Chart2.ChartArea.AxisX.AutoMin = False Then
                axisprops.CheckBox1.Checked = False
            End If
            If C1Chart2.ChartArea.AxisX.AutoMajor = False Then
                axisprops.CheckBox2.Checked = False
            End If
            If C1Chart2.ChartArea.AxisY.AutoMin = False Then
                axisprops.CheckBox4.Checked = False
            End If
            If C1Chart2.ChartArea.AxisY.AutoMajor = False Then
                axisprops.CheckBox3.Checked = False
            End If

            ' The text boxes show the chart's current values even when they are automatic, so
            ' unticking a box starts from the range the chart is showing.
            axisprops.TextBox1.Text = C1Chart2.ChartArea.AxisX.Min
            axisprops.TextBox2.Text = C1Chart2.ChartArea.AxisX.Max
            axisprops.TextBox4.Text = C1Chart2.ChartArea.AxisX.UnitMajor
            axisprops.TextBox6.Text = C1Chart2.ChartArea.AxisY.Min
            axisprops.TextBox5.Text = C1Chart2.ChartArea.AxisY.Max
            axisprops.TextBox3.Text = C1Chart2.ChartArea.AxisY.UnitMajor
            axisprops.ShowDialog()
            ' The chart is updated directly and the same value is stored in the settings with a "."
            ' decimal point, so refreshprefs reapplies it later under en-US.
            If axisprops.DialogResult = Windows.Forms.DialogResult.OK Then
                ' Ticking the x-range box makes both ends automatic, and both fields become "auto"
                ' together, which refreshprefs relies on.
                If axisprops.CheckBox1.Checked = True Then
                    C1Chart2.ChartArea.AxisX.AutoMin = True
                    C1Chart2.ChartArea.AxisX.AutoMax = True
                    SSD_xmin = "auto"
                    SSD_xmax = "auto"
                Else
                    ' The chart takes the text through an implicit conversion in the current
                    ' culture, while the stored copy goes through CDbl, also current culture, and
                    ' then invariant formatting. Example: in a culture with "," as separator,
                    ' "0,5" sets 0.5 on the axis and stores "0.5".
                    C1Chart2.ChartArea.AxisX.Min = axisprops.TextBox1.Text
                    C1Chart2.ChartArea.AxisX.Max = axisprops.TextBox2.Text
                    SSD_xmin = CDbl(axisprops.TextBox1.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
                    SSD_xmax = CDbl(axisprops.TextBox2.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
                End If
                If axisprops.CheckBox2.Checked = True Then
                    C1Chart2.ChartArea.AxisX.AutoMajor = True
                    SSD_xspacing = "auto"
                Else
                    C1Chart2.ChartArea.AxisX.UnitMajor = axisprops.TextBox4.Text
                    SSD_xspacing = CDbl(axisprops.TextBox4.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
                End If
                If axisprops.CheckBox4.Checked = True Then
                    C1Chart2.ChartArea.AxisY.AutoMin = True
                    C1Chart2.ChartArea.AxisY.AutoMax = True
                    SSD_ymin = "auto"
                    SSD_ymax = "auto"
                Else
                    C1Chart2.ChartArea.AxisY.Min = axisprops.TextBox6.Text
                    C1Chart2.ChartArea.AxisY.Max = axisprops.TextBox5.Text
                    SSD_ymin = CDbl(axisprops.TextBox6.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
                    SSD_ymax = CDbl(axisprops.TextBox5.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
                End If
                If axisprops.CheckBox3.Checked = True Then
                    C1Chart2.ChartArea.AxisY.AutoMajor = True
                    SSD_yspacing = "auto"
                Else
                    C1Chart2.ChartArea.AxisY.UnitMajor = axisprops.TextBox3.Text
                    SSD_yspacing = CDbl(axisprops.TextBox3.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
                End If
            End If
        ElseIf e.ContextInfo.Source.Name = "C1Chart4" Then
            If C1Chart4.ChartArea.AxisX.AutoMin = False Then
                axisprops.CheckBox1.Checked = False
            End If
            If C1Chart4.ChartArea.AxisX.AutoMajor = False Then
                axisprops.CheckBox2.Checked = False
            End If
            If C1Chart4.ChartArea.AxisY.AutoMin = False Then
                axisprops.CheckBox4.Checked = False
            End If
            If C1Chart4.ChartArea.AxisY.AutoMajor = False Then
                axisprops.CheckBox3.Checked = False
            End If

            axisprops.TextBox1.Text = C1Chart4.ChartArea.AxisX.Min
            axisprops.TextBox2.Text = C1Chart4.ChartArea.AxisX.Max
            axisprops.TextBox4.Text = C1Chart4.ChartArea.AxisX.UnitMajor
            axisprops.TextBox6.Text = C1Chart4.ChartArea.AxisY.Min
            axisprops.TextBox5.Text = C1Chart4.ChartArea.AxisY.Max
            axisprops.TextBox3.Text = C1Chart4.ChartArea.AxisY.UnitMajor
            axisprops.ShowDialog()
            ' Mirrors the SSD branch field for field, writing the JPC settings instead.
            If axisprops.DialogResult = Windows.Forms.DialogResult.OK Then
                If axisprops.CheckBox1.Checked = True Then
                    C1Chart4.ChartArea.AxisX.AutoMin = True
                    C1Chart4.ChartArea.AxisX.AutoMax = True
                    JPC_xmin = "auto"
                    JPC_xmax = "auto"
                Else
                    C1Chart4.ChartArea.AxisX.Min = axisprops.TextBox1.Text
                    C1Chart4.ChartArea.AxisX.Max = axisprops.TextBox2.Text
                    JPC_xmin = CDbl(axisprops.TextBox1.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
                    JPC_xmax = CDbl(axisprops.TextBox2.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
                End If
                If axisprops.CheckBox2.Checked = True Then
                    C1Chart4.ChartArea.AxisX.AutoMajor = True
                    JPC_xspacing = "auto"
                Else
                    C1Chart4.ChartArea.AxisX.UnitMajor = axisprops.TextBox4.Text
                    JPC_xspacing = CDbl(axisprops.TextBox4.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
                End If
                If axisprops.CheckBox4.Checked = True Then
                    C1Chart4.ChartArea.AxisY.AutoMin = True
                    C1Chart4.ChartArea.AxisY.AutoMax = True
                    JPC_ymin = "auto"
                    JPC_ymax = "auto"
                Else
                    C1Chart4.ChartArea.AxisY.Min = axisprops.TextBox6.Text
                    C1Chart4.ChartArea.AxisY.Max = axisprops.TextBox5.Text
                    JPC_ymin = CDbl(axisprops.TextBox6.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
                    JPC_ymax = CDbl(axisprops.TextBox5.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)

                End If
                If axisprops.CheckBox3.Checked = True Then
                    C1Chart4.ChartArea.AxisY.AutoMajor = True
                    JPC_yspacing = "auto"
                Else
                    C1Chart4.ChartArea.AxisY.UnitMajor = axisprops.TextBox3.Text
                    JPC_yspacing = CDbl(axisprops.TextBox3.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the compiled help file from the "ETX Helpfiles" folder beside the executable, at its
    ''' table of contents.
    ''' </summary>
    Private Sub C1Command9_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command9.Click
        Help.ShowHelp(Me, Windows.Forms.Application.StartupPath & "\ETX Helpfiles\ETX Help.chm", HelpNavigator.TableOfContents)
    End Sub

    Private Sub C1Command28_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command28.Click
        ' Sorts by Column3; C1Command29 sorts by Column2.
        sortTox(1)
    End Sub
    ''' <summary>
    ''' Rebuilds the first table of Projdat in sorted order. Rows with a null Column2 are dropped,
    ''' the rest are renumbered from 1 in the first column, and empty numbered rows pad the table up
    ''' to boundry.
    ''' </summary>
    Private Sub sortTox(ByVal sortcol As Short)
        Dim results() As DataRow
        Dim newrow As DataRow
        Dim i As Integer
        Dim boundry As Integer
        ' The padding target is 10 rows when CheckBox1 is ticked and 200 otherwise; with more data
        ' rows than that, the padding loop does not run.
        If CheckBox1.Checked = True Then
            boundry = 10
        Else
            boundry = 200
        End If
        If sortcol = 0 Then
            results = Projdat.Tables(0).Select("Column2 Is not Null", "Column2")
        Else
            results = Projdat.Tables(0).Select("Column2 Is not Null", "Column3")
        End If
        ' With no matching rows the arrays have length zero and both copy loops are skipped,
        ' leaving only padding rows.
        Dim fvalues(results.Length - 1) As Double
        Dim nvalues(results.Length - 1) As String
        ' Values are copied into plain arrays before the table is cleared, because Clear empties
        ' the table that the selected rows belong to.
        For i = 0 To results.Length - 1
            fvalues(i) = results(i).Item(1)
            ' Item 2 may be null; nvalues keeps Nothing for it, and the rebuild leaves that cell
            ' empty.
            If results(i).Item(2) IsNot DBNull.Value Then
                nvalues(i) = results(i).Item(2)
            End If
        Next
        Projdat.Tables(0).Clear()
        For i = 1 To results.Length
            newrow = Projdat.Tables(0).NewRow()
            newrow(0) = i
            newrow(1) = fvalues(i - 1)
            If nvalues(i - 1) IsNot Nothing Then
                newrow(2) = nvalues(i - 1)
            End If
            Projdat.Tables(0).Rows.Add(newrow)
        Next
        ' Example: 3 data rows with CheckBox1 ticked give rows 1 to 3 with data and rows 4 to 10
        ' holding only their number.
        For i = results.Length + 1 To boundry
            newrow = Projdat.Tables(0).NewRow()
            newrow(0) = i
            Projdat.Tables(0).Rows.Add(newrow)
        Next
    End Sub

    Private Sub C1Command29_Click(ByVal sender As System.Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command29.Click
        sortTox(0)
    End Sub
End Class
