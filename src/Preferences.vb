' A Windows Forms dialog that edits chart appearance settings and a default storage folder, all
' kept as rows of a Preferences table reached through the OleDb connection in cn. On load each
' setting is read into a working field, and a second copy goes into the o-prefixed fields;
' selecting an entry in ListBox1 then reuses one group box and one set of controls for whichever
' of four pages is chosen. Edits go back into the working fields: text on Leave, fonts, colours
' and the folder through dialogs. Only Button1 writes the working fields to the table and closes
' with OK, while Button2 closes with Cancel and writes nothing. cn must be assigned an open
' connection before the form loads, because no method here opens it.
Option Strict Off
Option Explicit On 

Public Class Preferences
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Connection to the project database, supplied by the caller; every query and update in this
    ''' form runs on it, and nothing here opens or closes it.
    ''' </summary>
    Public cn As OleDb.OleDbConnection
    ''' <summary>
    ''' Working values for the SSD page: plain text for titles and axes, fonts as strings from the
    ''' Font TypeConverter, and the line colour as an ARGB integer held as text.
    ''' </summary>
    Dim SSD_title, SSD_tfont, SSD_xaxis, SSD_yaxis, SSD_lfont, SSD_linecol As String
    ''' <summary>
    ''' Working values for the frequency page, laid out like the SSD set plus freq_barcol; the
    ''' frequency page is the only page with a bar colour.
    ''' </summary>
    Dim freq_title, freq_tfont, freq_xaxis, freq_yaxis, freq_lfont, freq_linecol, freq_barcol As String
    Dim JPC_title, JPC_tfont, JPC_xaxis, JPC_yaxis, JPC_lfont, JPC_linecol As String
    ''' <summary>
    ''' Full path of the default storage folder, or the placeholder text set by btn_browse;
    ''' txt_title only ever shows the shortened form from parseFolder.
    ''' </summary>
    Dim exportLocation As String
    ''' <summary>
    ''' Second copies of the loaded values, each filled once in Preferences_Load; none of the
    ''' handlers below changes them.
    ''' </summary>
    Dim oSSD_title, oSSD_tfont, oSSD_xaxis, oSSD_yaxis, oSSD_lfont, oSSD_linecol As String
    Dim ofreq_title, ofreq_tfont, ofreq_xaxis, ofreq_yaxis, ofreq_lfont, ofreq_linecol, ofreq_barcol As String
    Dim oJPC_title, oJPC_tfont, oJPC_xaxis, oJPC_yaxis, oJPC_lfont, oJPC_linecol As String
    Dim oexportLocation As String
    ''' <summary>
    ''' The same text boxes and labels serve every page, so each branch sets visibility, captions
    ''' and contents from that page's working fields. Indexes 0 to 2 are chart pages that differ
    ''' only in their field set and the bar colour. Index 3 hides the chart controls and turns
    ''' txt_title into a read-only path display. Edits already in the boxes are replaced here, so
    ''' they survive only if a Leave handler stored them first.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Dim cmd As New OleDb.OleDbCommand
        cmd.Connection = cn

        ' Get data from project file and put into text boxes
        If ListBox1.SelectedIndex = 0 Then
            txt_title.ReadOnly = False
            Button3.Visible = False
            btn_browse.Visible = False
            Label7.Visible = True
            lbl_tfont.Visible = True
            Label3.Visible = True
            Label4.Visible = True
            txt_xaxis.Visible = True
            txt_yaxis.Visible = True
            GroupBox1.Height = 216
            Label5.Visible = True
            txt_lcolor.Visible = True
            Label2.Text = "Title"
            Label6.Visible = False
            txt_bcolor.Visible = False
            GroupBox1.Text = "SSD Curve"
            txt_title.Text = SSD_title
            lbl_tfont.Text = SSD_tfont
            txt_xaxis.Text = SSD_xaxis
            txt_yaxis.Text = SSD_yaxis
            ' The colour is rebuilt from its stored ARGB text, e.g. "-16777216" gives opaque
            ' black; a null value converts to 0, a fully transparent colour, and text that is not
            ' a number raises an error, since this handler traps none.
            txt_lcolor.BackColor = System.Drawing.Color.FromArgb(CInt(SSD_linecol))
        ElseIf ListBox1.SelectedIndex = 1 Then
            txt_title.ReadOnly = False
            Button3.Visible = False
            btn_browse.Visible = False
            Label7.Visible = True
            lbl_tfont.Visible = True
            Label3.Visible = True
            Label4.Visible = True
            txt_xaxis.Visible = True
            txt_yaxis.Visible = True
            GroupBox1.Height = 216
            Label5.Visible = True
            txt_lcolor.Visible = True
            Label2.Text = "Title"
            Label6.Visible = True
            txt_bcolor.Visible = True
            GroupBox1.Text = "Frequency plot"
            txt_title.Text = freq_title
            lbl_tfont.Text = freq_tfont
            txt_xaxis.Text = freq_xaxis
            txt_yaxis.Text = freq_yaxis
            txt_lcolor.BackColor = System.Drawing.Color.FromArgb(CInt(freq_linecol))
            ' Only this page shows and fills the bar colour swatch.
            txt_bcolor.BackColor = System.Drawing.Color.FromArgb(CInt(freq_barcol))
        ElseIf ListBox1.SelectedIndex = 2 Then
            txt_title.ReadOnly = False
            Button3.Visible = False
            btn_browse.Visible = False
            Label7.Visible = True
            lbl_tfont.Visible = True
            Label3.Visible = True
            Label4.Visible = True
            txt_xaxis.Visible = True
            txt_yaxis.Visible = True
            GroupBox1.Height = 216
            Label5.Visible = True
            txt_lcolor.Visible = True
            Label2.Text = "Title"
            Label6.Visible = False
            txt_bcolor.Visible = False
            GroupBox1.Text = "Joint probability curve"
            txt_title.Text = JPC_title
            lbl_tfont.Text = JPC_tfont
            txt_xaxis.Text = JPC_xaxis
            txt_yaxis.Text = JPC_yaxis
            txt_lcolor.BackColor = System.Drawing.Color.FromArgb(CInt(JPC_linecol))
        ElseIf ListBox1.SelectedIndex = 3 Then
            txt_title.ReadOnly = True
            Button3.Visible = True
            btn_browse.Visible = True
            Label7.Visible = False
            lbl_tfont.Visible = False
            Label3.Visible = False
            Label4.Visible = False
            txt_xaxis.Visible = False
            txt_yaxis.Visible = False
            ' A height of 90 leaves room for the path row and the two folder buttons only.
            GroupBox1.Height = 90
            Label5.Visible = False
            txt_lcolor.Visible = False
            Label6.Visible = False
            txt_bcolor.Visible = False
            Label2.Text = "Path"
            GroupBox1.Text = "Default storage location"
            ' The text box shows a shortened path; the full path stays in exportLocation and is
            ' what gets saved.
            txt_title.Text = parseFolder(exportLocation)
        End If
    End Sub

    ''' <summary>
    ''' Reads one setting per ExecuteScalar, keyed on the Preference column. With errors resumed, a
    ''' failed query or value that cannot be converted skips that assignment, and a missing row
    ''' yields Nothing, so loading always goes on to the next key.
    ''' </summary>
    Private Sub Preferences_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cmd As New OleDb.OleDbCommand
        cmd.Connection = cn
        Dim qSql As String
        On Error Resume Next
        GroupBox1.Text = "SSD Curve"
        qSql = "SELECT Value FROM Preferences WHERE Preference = 'SSD_Title'"
        cmd.CommandText = qSql
        ' The query runs twice, once for the working field and once for its o-prefixed copy; the
        ' same pattern repeats for each key below.
        SSD_title = cmd.ExecuteScalar
        oSSD_title = cmd.ExecuteScalar
        qSql = "SELECT Value FROM Preferences WHERE Preference = 'SSD_title_font'"
        cmd.CommandText = qSql
        SSD_tfont = cmd.ExecuteScalar
        oSSD_tfont = cmd.ExecuteScalar
        qSql = "SELECT Value FROM Preferences WHERE Preference = 'SSD_xaxis'"
        cmd.CommandText = qSql
        SSD_xaxis = cmd.ExecuteScalar
        oSSD_xaxis = cmd.ExecuteScalar
        qSql = "SELECT Value FROM Preferences WHERE Preference = 'SSD_yaxis'"
        cmd.CommandText = qSql
        SSD_yaxis = cmd.ExecuteScalar
        oSSD_yaxis = cmd.ExecuteScalar
        qSql = "SELECT Value FROM Preferences WHERE Preference = 'SSD_axis_font'"
        cmd.CommandText = qSql
        SSD_lfont = cmd.ExecuteScalar
        oSSD_lfont = cmd.ExecuteScalar
        qSql = "SELECT Value FROM Preferences WHERE Preference = 'SSD_line_color'"
        cmd.CommandText = qSql
        SSD_linecol = cmd.ExecuteScalar
        oSSD_linecol = cmd.ExecuteScalar

        qSql = "SELECT Value FROM Preferences WHERE Preference = 'freq_Title'"
        cmd.CommandText = qSql
        freq_title = cmd.ExecuteScalar
        ofreq_title = cmd.ExecuteScalar

        qSql = "SELECT Value FROM Preferences WHERE Preference = 'freq_title_font'"
        cmd.CommandText = qSql
        freq_tfont = cmd.ExecuteScalar
        ofreq_tfont = cmd.ExecuteScalar

        qSql = "SELECT Value FROM Preferences WHERE Preference = 'freq_xaxis'"
        cmd.CommandText = qSql
        freq_xaxis = cmd.ExecuteScalar
        ofreq_xaxis = cmd.ExecuteScalar

        qSql = "SELECT Value FROM Preferences WHERE Preference = 'freq_yaxis'"
        cmd.CommandText = qSql
        freq_yaxis = cmd.ExecuteScalar
        ofreq_yaxis = cmd.ExecuteScalar

        qSql = "SELECT Value FROM Preferences WHERE Preference = 'freq_axis_font'"
        cmd.CommandText = qSql
        freq_lfont = cmd.ExecuteScalar
        ofreq_lfont = cmd.ExecuteScalar

        qSql = "SELECT Value FROM Preferences WHERE Preference = 'freq_line_color'"
        cmd.CommandText = qSql
        freq_linecol = cmd.ExecuteScalar
        ofreq_linecol = cmd.ExecuteScalar

        qSql = "SELECT Value FROM Preferences WHERE Preference = 'freq_bar_color'"
        cmd.CommandText = qSql
        freq_barcol = cmd.ExecuteScalar
        ofreq_barcol = cmd.ExecuteScalar

        qSql = "SELECT Value FROM Preferences WHERE Preference = 'JPC_Title'"
        cmd.CommandText = qSql
        JPC_title = cmd.ExecuteScalar
        oJPC_title = cmd.ExecuteScalar

        qSql = "SELECT Value FROM Preferences WHERE Preference = 'JPC_title_font'"
        cmd.CommandText = qSql
        JPC_tfont = cmd.ExecuteScalar
        oJPC_tfont = cmd.ExecuteScalar

        qSql = "SELECT Value FROM Preferences WHERE Preference = 'JPC_xaxis'"
        cmd.CommandText = qSql
        JPC_xaxis = cmd.ExecuteScalar
        oJPC_xaxis = cmd.ExecuteScalar

        qSql = "SELECT Value FROM Preferences WHERE Preference = 'JPC_yaxis'"
        cmd.CommandText = qSql
        JPC_yaxis = cmd.ExecuteScalar
        oJPC_yaxis = cmd.ExecuteScalar

        qSql = "SELECT Value FROM Preferences WHERE Preference = 'JPC_axis_font'"
        cmd.CommandText = qSql
        JPC_lfont = cmd.ExecuteScalar
        oJPC_lfont = cmd.ExecuteScalar

        qSql = "SELECT Value FROM Preferences WHERE Preference = 'JPC_line_color'"
        cmd.CommandText = qSql
        JPC_linecol = cmd.ExecuteScalar
        oJPC_linecol = cmd.ExecuteScalar

        qSql = "SELECT Value FROM Preferences WHERE Preference = 'exportLocation'"
        cmd.CommandText = qSql
        exportLocation = cmd.ExecuteScalar
        oexportLocation = cmd.ExecuteScalar

        ' Error trapping ends before the first page is selected, so a bad colour value now raises
        ' an error instead of being skipped.
        On Error GoTo 0

        ' Selecting index 0 fires SelectedIndexChanged, which fills the controls with the SSD
        ' values just read.
        ListBox1.SetSelected(0, True)
    End Sub

    ''' <summary>
    ''' Cancel writes nothing, so all edits in the working fields are dropped with the form.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Edits the title font of the current chart page through a FontDialog. Font strings are
    ''' converted under en-US so they are read and written in one fixed format whatever the user's
    ''' culture, because that format affects separators and decimal points in sizes. The label is
    ''' hidden on page 3, so only indexes 0 to 2 reach this handler.
    ''' </summary>
    Private Sub lbl_tfont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_tfont.Click
        ' Temporarily set thread culture to US
        Dim cur_culture As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

        Dim NewFont As String
        Dim dlgFont As New FontDialog
        dlgFont.AllowVectorFonts = False
        dlgFont.AllowVerticalFonts = False
        ' A TypeConverter for Font turns the stored strings into Font objects and back.
        Dim cvt As ComponentModel.TypeConverter = ComponentModel.TypeDescriptor.GetConverter(Me.Font.GetType)
        If ListBox1.SelectedIndex = 0 Then
            ' Only title fonts are edited here; nothing in this form changes the axis font fields,
            ' so Button1 writes them back as they were loaded.
            dlgFont.Font = cvt.ConvertFromString(SSD_tfont)
        ElseIf ListBox1.SelectedIndex = 1 Then
            dlgFont.Font = cvt.ConvertFromString(freq_tfont)
        ElseIf ListBox1.SelectedIndex = 2 Then
            dlgFont.Font = cvt.ConvertFromString(JPC_tfont)
        End If
        ' The dialog result is not checked; on cancel dlgFont.Font still holds the font set above,
        ' so NewFont is that same font converted back to a string.
        dlgFont.ShowDialog()
        NewFont = cvt.ConvertToString(dlgFont.Font)
        ' Only the label is shortened: a 70-character font string shows as its first 56 characters
        ' plus " ..." (60 in all), while the field keeps the full string.
        If Len(NewFont) > 60 Then
            lbl_tfont.Text = Microsoft.VisualBasic.Left(NewFont, 56) & " ..."
        Else
            lbl_tfont.Text = NewFont
        End If
        If ListBox1.SelectedIndex = 0 Then
            SSD_tfont = NewFont
        ElseIf ListBox1.SelectedIndex = 1 Then
            freq_tfont = NewFont
        ElseIf ListBox1.SelectedIndex = 2 Then
            JPC_tfont = NewFont
        End If
        dlgFont.Dispose()

        ' Reset global culture
        System.Threading.Thread.CurrentThread.CurrentCulture = cur_culture
    End Sub

    ''' <summary>
    ''' Stores title edits for chart pages when focus leaves the box; on page 3 the box is read-only
    ''' and no branch matches, so the path text is never copied back.
    ''' </summary>
    Private Sub txt_title_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_title.Leave
        If ListBox1.SelectedIndex = 0 Then
            SSD_title = txt_title.Text
        ElseIf ListBox1.SelectedIndex = 1 Then
            freq_title = txt_title.Text
        ElseIf ListBox1.SelectedIndex = 2 Then
            JPC_title = txt_title.Text
        End If
    End Sub

    ''' <summary>
    ''' Stores the x-axis label for the current chart page when focus leaves the box.
    ''' </summary>
    Private Sub txt_xaxis_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_xaxis.Leave
        If ListBox1.SelectedIndex = 0 Then
            SSD_xaxis = txt_xaxis.Text
        ElseIf ListBox1.SelectedIndex = 1 Then
            freq_xaxis = txt_xaxis.Text
        ElseIf ListBox1.SelectedIndex = 2 Then
            JPC_xaxis = txt_xaxis.Text
        End If
    End Sub

    ''' <summary>
    ''' Stores the y-axis label for the current chart page when focus leaves the box.
    ''' </summary>
    Private Sub txt_yaxis_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_yaxis.Leave
        If ListBox1.SelectedIndex = 0 Then
            SSD_yaxis = txt_yaxis.Text
        ElseIf ListBox1.SelectedIndex = 1 Then
            freq_yaxis = txt_yaxis.Text
        ElseIf ListBox1.SelectedIndex = 2 Then
            JPC_yaxis = txt_yaxis.Text
        End If
    End Sub

    ''' <summary>
    ''' Edits the line colour of the current chart page. The dialog starts from the stored colour,
    ''' and its result is not checked, so cancelling writes back the starting colour unchanged.
    ''' </summary>
    Private Sub txt_lcolor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_lcolor.Click
        Dim c As New ColorDialog
        If ListBox1.SelectedIndex = 0 Then
            c.Color = System.Drawing.Color.FromArgb(CInt(SSD_linecol))
        ElseIf ListBox1.SelectedIndex = 1 Then
            c.Color = System.Drawing.Color.FromArgb(CInt(freq_linecol))
        ElseIf ListBox1.SelectedIndex = 2 Then
            c.Color = System.Drawing.Color.FromArgb(CInt(JPC_linecol))
        End If
        c.ShowDialog()
        ' Store the selected color as its ARGB value
        Dim outcol As String = c.Color.ToArgb
        txt_lcolor.BackColor = c.Color
        c.Dispose()
        ' The colour goes back to the current page's field as ARGB text, e.g. opaque red has
        ' ToArgb -65536 and is stored as "-65536", which CInt reads back later.
        If ListBox1.SelectedIndex = 0 Then
            SSD_linecol = outcol
        ElseIf ListBox1.SelectedIndex = 1 Then
            freq_linecol = outcol
        ElseIf ListBox1.SelectedIndex = 2 Then
            JPC_linecol = outcol
        End If
        txt_title.Focus()
    End Sub
    ''' <summary>
    ''' Same flow as txt_lcolor_Click but for the frequency bar colour, the only field it touches,
    ''' since the swatch is visible only on that page.
    ''' </summary>
    Private Sub txt_bcolor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_bcolor.Click
        Dim c As New ColorDialog
        c.Color = System.Drawing.Color.FromArgb(CInt(freq_barcol))
        c.ShowDialog()
        ' Store the selected color as its ARGB value
        Dim outcol As String = c.Color.ToArgb
        txt_bcolor.BackColor = c.Color
        c.Dispose()
        freq_barcol = outcol
        txt_title.Focus()
    End Sub

    ''' <summary>
    ''' Writes every working field back with its own UPDATE on one reused command; clearing the
    ''' parameters before each statement leaves exactly one positional ? value. A field that is
    ''' Nothing or empty (VB treats both as equal to Nothing in this comparison) is written as SQL
    ''' null. UPDATE changes only rows that exist, so a key with no row stays absent. Statements run
    ''' one by one, so any that finished before a failure stay written; on failure a message is
    ''' shown and the form stays open.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Save data to project file
        Try
            Dim cmd As New OleDb.OleDbCommand
            cmd.Connection = cn
            Dim qSql As String
            cmd.Parameters.Clear()
            If SSD_title <> Nothing Then
                qSql = "UPDATE Preferences SET [Value] = ? WHERE Preference = 'SSD_title'"
                cmd.Parameters.AddWithValue("?", SSD_title)
            Else
                qSql = "UPDATE Preferences SET [Value] = null WHERE Preference = 'SSD_title'"
            End If
            cmd.CommandText = qSql
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            If SSD_tfont <> Nothing Then
                qSql = "UPDATE Preferences SET [Value] = ? WHERE Preference = 'SSD_title_font'"
                cmd.Parameters.AddWithValue("?", SSD_tfont)
            Else
                qSql = "UPDATE Preferences SET [Value] = null WHERE Preference = 'SSD_title_font'"
            End If
            cmd.CommandText = qSql
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            If SSD_xaxis <> Nothing Then
                qSql = "UPDATE Preferences SET [Value] = ? WHERE Preference = 'SSD_xaxis'"
                cmd.Parameters.AddWithValue("?", SSD_xaxis)
            Else
                qSql = "UPDATE Preferences SET [Value] = null WHERE Preference = 'SSD_xaxis'"
            End If
            cmd.CommandText = qSql
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            If SSD_yaxis <> Nothing Then
                qSql = "UPDATE Preferences SET [Value] = ? WHERE Preference = 'SSD_yaxis'"
                cmd.Parameters.AddWithValue("?", SSD_yaxis)
            Else
                qSql = "UPDATE Preferences SET [Value] = null WHERE Preference = 'SSD_yaxis'"
            End If
            cmd.CommandText = qSql
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            If SSD_lfont <> Nothing Then
                qSql = "UPDATE Preferences SET [Value] = ? WHERE Preference = 'SSD_axis_font'"
                cmd.Parameters.AddWithValue("?", SSD_lfont)
            Else
                qSql = "UPDATE Preferences SET [Value] = null WHERE Preference = 'SSD_axis_font'"
            End If
            cmd.CommandText = qSql
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            If SSD_linecol <> Nothing Then
                qSql = "UPDATE Preferences SET [Value] = ? WHERE Preference = 'SSD_line_color'"
                cmd.Parameters.AddWithValue("?", SSD_linecol)
            Else
                qSql = "UPDATE Preferences SET [Value] = null WHERE Preference = 'SSD_line_color'"
            End If
            cmd.CommandText = qSql
            cmd.ExecuteNonQuery()

            cmd.Parameters.Clear()
            If freq_title <> Nothing Then
                qSql = "UPDATE Preferences SET [Value] = ? WHERE Preference = 'freq_title'"
                cmd.Parameters.AddWithValue("?", freq_title)
            Else
                qSql = "UPDATE Preferences SET [Value] = null WHERE Preference = 'freq_title'"
            End If
            cmd.CommandText = qSql
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            If freq_tfont <> Nothing Then
                qSql = "UPDATE Preferences SET [Value] = ? WHERE Preference = 'freq_title_font'"
                cmd.Parameters.AddWithValue("?", freq_tfont)
            Else
                qSql = "UPDATE Preferences SET [Value] = null WHERE Preference = 'freq_title_font'"
            End If
            cmd.CommandText = qSql
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            If freq_xaxis <> Nothing Then
                qSql = "UPDATE Preferences SET [Value] = ? WHERE Preference = 'freq_xaxis'"
                cmd.Parameters.AddWithValue("?", freq_xaxis)
            Else
                qSql = "UPDATE Preferences SET [Value] = null WHERE Preference = 'freq_xaxis'"
            End If
            cmd.CommandText = qSql
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            If freq_yaxis <> Nothing Then
                qSql = "UPDATE Preferences SET [Value] = ? WHERE Preference = 'freq_yaxis'"
                cmd.Parameters.AddWithValue("?", freq_yaxis)
            Else
                qSql = "UPDATE Preferences SET [Value] = null WHERE Preference = 'freq_yaxis'"
            End If
            cmd.CommandText = qSql
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            If freq_lfont <> Nothing Then
                qSql = "UPDATE Preferences SET [Value] = ? WHERE Preference = 'freq_axis_font'"
                cmd.Parameters.AddWithValue("?", freq_lfont)
            Else
                qSql = "UPDATE Preferences SET [Value] = null WHERE Preference = 'freq_axis_font'"
            End If
            cmd.CommandText = qSql
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            If freq_linecol <> Nothing Then
                qSql = "UPDATE Preferences SET [Value] = ? WHERE Preference = 'freq_line_color'"
                cmd.Parameters.AddWithValue("?", freq_linecol)
            Else
                qSql = "UPDATE Preferences SET [Value] = null WHERE Preference = 'freq_line_color'"
            End If
            cmd.CommandText = qSql
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            If freq_barcol <> Nothing Then
                qSql = "UPDATE Preferences SET [Value] = ? WHERE Preference = 'freq_bar_color'"
                cmd.Parameters.AddWithValue("?", freq_barcol)
            Else
                qSql = "UPDATE Preferences SET [Value] = null WHERE Preference = 'freq_bar_color'"
            End If
            cmd.CommandText = qSql
            cmd.ExecuteNonQuery()

            cmd.Parameters.Clear()
            If JPC_title <> Nothing Then
                qSql = "UPDATE Preferences SET [Value] = ? WHERE Preference = 'JPC_title'"
                cmd.Parameters.AddWithValue("?", JPC_title)
            Else
                qSql = "UPDATE Preferences SET [Value] = null WHERE Preference = 'JPC_title'"
            End If
            cmd.CommandText = qSql
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            If JPC_tfont <> Nothing Then
                qSql = "UPDATE Preferences SET [Value] = ? WHERE Preference = 'JPC_title_font'"
                cmd.Parameters.AddWithValue("?", JPC_tfont)
            Else
                qSql = "UPDATE Preferences SET [Value] = null WHERE Preference = 'JPC_title_font'"
            End If
            cmd.CommandText = qSql
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            If JPC_xaxis <> Nothing Then
                qSql = "UPDATE Preferences SET [Value] = ? WHERE Preference = 'JPC_xaxis'"
                cmd.Parameters.AddWithValue("?", JPC_xaxis)
            Else
                qSql = "UPDATE Preferences SET [Value] = null WHERE Preference = 'JPC_xaxis'"
            End If
            cmd.CommandText = qSql
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            If JPC_yaxis <> Nothing Then
                qSql = "UPDATE Preferences SET [Value] = ? WHERE Preference = 'JPC_yaxis'"
                cmd.Parameters.AddWithValue("?", JPC_yaxis)
            Else
                qSql = "UPDATE Preferences SET [Value] = null WHERE Preference = 'JPC_yaxis'"
            End If
            cmd.CommandText = qSql
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            If JPC_lfont <> Nothing Then
                qSql = "UPDATE Preferences SET [Value] = ? WHERE Preference = 'JPC_axis_font'"
                cmd.Parameters.AddWithValue("?", JPC_lfont)
            Else
                qSql = "UPDATE Preferences SET [Value] = null WHERE Preference = 'JPC_axis_font'"
            End If
            cmd.CommandText = qSql
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()
            If JPC_linecol <> Nothing Then
                qSql = "UPDATE Preferences SET [Value] = ? WHERE Preference = 'JPC_line_color'"
                cmd.Parameters.AddWithValue("?", JPC_linecol)
            Else
                qSql = "UPDATE Preferences SET [Value] = null WHERE Preference = 'JPC_line_color'"
            End If
            cmd.CommandText = qSql
            cmd.ExecuteNonQuery()

            cmd.Parameters.Clear()
            ' The placeholder text from btn_browse is not empty, so it is saved as the location
            ' unless the user picks a folder.
            If exportLocation <> Nothing Then
                qSql = "UPDATE Preferences SET [Value] = ? WHERE Preference = ""exportLocation"""
                cmd.Parameters.AddWithValue("?", exportLocation)
            Else
                qSql = "UPDATE Preferences SET [Value] = null WHERE Preference = 'exportLocation'"
            End If
            cmd.CommandText = qSql
            cmd.ExecuteNonQuery()
            ' OK is returned only after every UPDATE above has run without error.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MsgBox("Error saving preferences")
        End Try
    End Sub

    ''' <summary>
    ''' Picks the storage folder with a FolderBrowserDialog. The current path is offered as the
    ''' starting folder unless it is the placeholder. The result is not checked: on cancel
    ''' SelectedPath keeps its starting value, so exportLocation gets back what it already held, or
    ''' stays unchanged when that value was empty.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim fd As New FolderBrowserDialog
        fd.ShowNewFolderButton = True
        If exportLocation <> "<Browse for a directory>" Then
            fd.SelectedPath = exportLocation
        End If
        fd.ShowDialog()
        If fd.SelectedPath <> Nothing Then
            exportLocation = fd.SelectedPath
            txt_title.Text = parseFolder(exportLocation)
        End If
    End Sub

    ''' <summary>
    ''' Shortens a path for display by keeping the part up to the first backslash and from the last
    ''' backslash on. E.g. "C:\Data\Project files\Reports\Charts\Export" (43 characters): first is
    ''' 2, so Left gives "C:\", and Mid starting at the last backslash gives "\Export", so the
    ''' result is "C:\...\Export". Paths under 40 characters, Nothing (length 0), and paths with one
    ''' backslash or none are returned unchanged.
    ''' </summary>
    Private Function parseFolder(ByVal folder As String) As String
        Dim temp As String
        If Len(folder) < 40 Then
            parseFolder = folder
            Exit Function
        End If

        Dim first, last As Integer
        first = folder.IndexOf("\")
        last = folder.LastIndexOf("\")
        If first = last Then
            parseFolder = folder
            Exit Function
        End If
        ' first and last are 0-based indexes, so first + 1 characters include the first backslash,
        ' while the 1-based Mid starting at last + 1 begins on the last backslash itself.
        temp = Microsoft.VisualBasic.Left(folder, first + 1) & "..." & Microsoft.VisualBasic.Mid(folder, (last + 1))
        parseFolder = temp
        Exit Function

    End Function

    ''' <summary>
    ''' Resets the location to the placeholder text, which Button3 recognises and does not offer as
    ''' a starting folder, and which Button1 saves as it stands if no folder is chosen.
    ''' </summary>
    Private Sub btn_browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_browse.Click
        exportLocation = "<Browse for a directory>"
        txt_title.Text = exportLocation
    End Sub
End Class
