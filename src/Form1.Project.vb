' Manages the life cycle of a project held in the Projdat DataSet. NewProject clears the data and
' the controls back to a blank project, and can first offer to save through Save. Save copies
' control values and chart settings into table 3 as key/value rows, then writes the whole DataSet
' to an .etx file as XML. Shared fields tie these together: edited, prName, currentfile, decim and
' editing. The file also checks PEC input, swaps the numeric-keypad decimal key in two grids for
' the deci separator, and reads a remote version.xml into My.Settings.
Imports System.IO
Imports System.Xml
Imports System.Text
Imports System.Data
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pass mute=True to skip the save prompt. If the user cancels the prompt, or Save returns
    ''' False because the dialog was cancelled or the write failed, the sub exits before clearing
    ''' anything, so unsaved work is kept.
    ''' </summary>
    Private Sub NewProject(Optional ByVal mute As Boolean = False)
        Dim tablerow As System.Data.DataRow
        Dim sv As MsgBoxResult
        If (mute = False And edited = True) Then
            sv = MsgBox("Do you want to save the current project?", MsgBoxStyle.YesNoCancel, "New")
            If sv = MsgBoxResult.Cancel Then
                Exit Sub
            ElseIf sv = MsgBoxResult.Yes Then
                If Save(False) = False Then Exit Sub
            End If
        End If

        ' The reset starts here, after any save, so a save still sees the old data.
        outputnode.Nodes.Clear()
        outputnode.ForeColor = Color.Gray
        output = False
        edited = False
        ' DataSet.Clear removes rows from every table but keeps the schema, so the fixed rows
        ' below must be added again.
        Projdat.Clear()

        ' Tables 0 and 1 each get 200 rows numbered 1 to 200 in column 0, and table 2 gets 20 rows
        ' numbered 1 to 20; every other column starts as DBNull.
        Dim i As Integer = 1
        While i <= 200
            tablerow = Projdat.Tables(0).NewRow
            Dim tablerow1 As System.Data.DataRow = Projdat.Tables(1).NewRow
            tablerow(0) = i
            tablerow1(0) = i
            Projdat.Tables(0).Rows.Add(tablerow)
            Projdat.Tables(1).Rows.Add(tablerow1)
            i = i + 1
        End While

        i = 1
        While i <= 20
            Dim tablerow2 As System.Data.DataRow = Projdat.Tables(2).NewRow
            tablerow2(0) = i
            Projdat.Tables(2).Rows.Add(tablerow2)
            i = i + 1
        End While

        ComboBox1.Text = "Enter a unit"
        ComboBox4.Text = "Enter a unit"
        ComboBox2.Text = "Enter a type"
        ' donot is True only while CheckBox1 is unchecked here, so it marks this change as one
        ' made by code.
        donot = True
        CheckBox1.Checked = False
        donot = False
        ComboBox5.Text = ""
        TextBox7.Text = ""
        Label43.Visible = False
        actlabel = False
        TextBox1.Text = Nothing
        TextBox3.Visible = False
        Button1.Visible = False

        fg_inputtoxdata.Cols(2).ComboList = Nothing

        TreeView1.Nodes(0).Nodes(0).Nodes(1).ForeColor = Color.Black
        ' The first child node is selected before Go is called.
        TreeView1.SelectedNode = TreeView1.Nodes(0).Nodes(0).Nodes(0)
        Go()

        ' "NEW" is the marker that makes the next Save open a file dialog instead of overwriting
        ' currentfile.
        prName = "NEW"
        Me.Text = "ETX 2"
        TreeView1.Nodes(0).Text = "Project " & prName
	getPrefs()
    End Sub

    ''' <summary>
    ''' Returns True once the file is written. It returns False if the dialog is cancelled or any
    ''' step fails. saveas=True always asks for a file name.
    ''' </summary>
    Private Function Save(ByVal saveas As Boolean) As Boolean
        Save = True
        ' From here on, any runtime error jumps to save_err. This includes errors from the dialog,
        ' from filling the table and from writing the file.
        On Error GoTo save_err
        Dim file As String
        ' Kept so the error handler can restore the project name, which is changed before the file
        ' is written.
        Dim oldName As String = prName

        If saveas = True Or prName = "NEW" Then
            Dim SaveFileDialog1 As New System.Windows.Forms.SaveFileDialog()
            SaveFileDialog1.Filter = "etx files (*.etx)|*.etx"
            If exportLocation <> "" Then
                SaveFileDialog1.InitialDirectory = exportLocation
            Else
                SaveFileDialog1.InitialDirectory = ""
            End If

            SaveFileDialog1.FilterIndex = 1
            SaveFileDialog1.OverwritePrompt = True

            If SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
                Return False
            End If
            file = SaveFileDialog1.FileName
            SaveFileDialog1.Dispose()
        Else
            file = currentfile
        End If


        ' Table 3 is rebuilt on every save as name/value pairs, with the key in column 0 and the
        ' value in column 1. Clearing it first stops repeated saves from adding duplicate keys.
        Dim tbl As DataTable
        tbl = Projdat.Tables(3)
        tbl.Clear()

        Dim tabrow As DataRow

        ' The small-sample value is stored only while CheckBox1 is checked; otherwise -1 is stored
        ' instead.
        tabrow = tbl.NewRow
        tabrow(0) = "Small sample"
        If CheckBox1.Checked = True Then
            tabrow(1) = TextBox7.Text
        Else
            tabrow(1) = -1
        End If
        tbl.Rows.Add(tabrow)

        tabrow = tbl.NewRow
        tabrow(0) = "Unit"
        tabrow(1) = ComboBox1.Text
        tbl.Rows.Add(tabrow)

        tabrow = tbl.NewRow
        tabrow(0) = "Type"
        tabrow(1) = ComboBox2.Text
        tbl.Rows.Add(tabrow)

        ' The project name comes from the chosen file, so "C:\data\trial.etx" gives "trial". It is
        ' set before the write so the "Project" row holds the new name.
        prName = Path.GetFileNameWithoutExtension(file)
        TreeView1.Nodes(0).Text = "Project " & prName
        tabrow = tbl.NewRow
        tabrow(0) = "Project"
        tabrow(1) = prName
        tbl.Rows.Add(tabrow)

        tabrow = tbl.NewRow
        tabrow(0) = "PEC"
        tabrow(1) = TextBox1.Text
        tbl.Rows.Add(tabrow)

        ' Chart settings follow in three groups, prefixed SSD_, freq_ and JPC_. Each row copies
        ' the current value of the field with the same name.
        tabrow = tbl.NewRow
        tabrow(0) = "SSD_title"
        tabrow(1) = SSD_title
        tbl.Rows.Add(tabrow)

        tabrow = tbl.NewRow
        tabrow(0) = "SSD_tfont"
        tabrow(1) = SSD_tfont
        tbl.Rows.Add(tabrow)

        tabrow = tbl.NewRow
        tabrow(0) = "SSD_xaxis"
        tabrow(1) = SSD_xaxis
        tbl.Rows.Add(tabrow)

        tabrow = tbl.NewRow
        tabrow(0) = "SSD_yaxis"
        tabrow(1) = SSD_yaxis
        tbl.Rows.Add(tabrow)

        tabrow = tbl.NewRow
        tabrow(0) = "SSD_lfont"
        tabrow(1) = SSD_lfont
        tbl.Rows.Add(tabrow)

        tabrow = tbl.NewRow
        tabrow(0) = "SSD_linecol"
        tabrow(1) = SSD_linecol
        tbl.Rows.Add(tabrow)

        tabrow = tbl.NewRow
        tabrow(0) = "SSD_showlegend"
        tabrow(1) = SSD_showlegend
        tbl.Rows.Add(tabrow)

        tabrow = tbl.NewRow
        tabrow(0) = "SSD_xmin"
        tabrow(1) = SSD_xmin
        tbl.Rows.Add(tabrow)

        tabrow = tbl.NewRow
        tabrow(0) = "SSD_xmax"
        tabrow(1) = SSD_xmax
        tbl.Rows.Add(tabrow)

        tabrow = tbl.NewRow
        tabrow(0) = "SSD_xspacing"
        tabrow(1) = SSD_xspacing
        tbl.Rows.Add(tabrow)

        tabrow = tbl.NewRow
        tabrow(0) = "SSD_ymin"
        tabrow(1) = SSD_ymin
        tbl.Rows.Add(tabrow)

        tabrow = tbl.NewRow
        tabrow(0) = "SSD_ymax"
        tabrow(1) = SSD_ymax
        tbl.Rows.Add(tabrow)

        tabrow = tbl.NewRow
        tabrow(0) = "SSD_yspacing"
        tabrow(1) = SSD_yspacing
        tbl.Rows.Add(tabrow)

        tabrow = tbl.NewRow
        tabrow(0) = "freq_title"
        tabrow(1) = freq_title
        tbl.Rows.Add(tabrow)

        tabrow = tbl.NewRow
        tabrow(0) = "freq_tfont"
        tabrow(1) = freq_tfont
        tbl.Rows.Add(tabrow)

        tabrow = tbl.NewRow
        tabrow(0) = "freq_xaxis"
        tabrow(1) = freq_xaxis
        tbl.Rows.Add(tabrow)

        tabrow = tbl.NewRow
        tabrow(0) = "freq_yaxis"
        tabrow(1) = freq_yaxis
        tbl.Rows.Add(tabrow)

        tabrow = tbl.NewRow
        tabrow(0) = "freq_lfont"
        tabrow(1) = freq_lfont
        tbl.Rows.Add(tabrow)

        tabrow = tbl.NewRow
        tabrow(0) = "freq_linecol"
        tabrow(1) = freq_linecol
        tbl.Rows.Add(tabrow)

        tabrow = tbl.NewRow
        tabrow(0) = "freq_barcol"
        tabrow(1) = freq_barcol
        tbl.Rows.Add(tabrow)


        tabrow = tbl.NewRow
        tabrow(0) = "JPC_title"
        tabrow(1) = JPC_title
        tbl.Rows.Add(tabrow)

        tabrow = tbl.NewRow
        tabrow(0) = "JPC_tfont"
        tabrow(1) = JPC_tfont
        tbl.Rows.Add(tabrow)

        tabrow = tbl.NewRow
        tabrow(0) = "JPC_xaxis"
        tabrow(1) = JPC_xaxis
        tbl.Rows.Add(tabrow)

        tabrow = tbl.NewRow
        tabrow(0) = "JPC_yaxis"
        tabrow(1) = JPC_yaxis
        tbl.Rows.Add(tabrow)

        tabrow = tbl.NewRow
        tabrow(0) = "JPC_lfont"
        tabrow(1) = JPC_lfont
        tbl.Rows.Add(tabrow)

        tabrow = tbl.NewRow
        tabrow(0) = "JPC_linecol"
        tabrow(1) = JPC_linecol
        tbl.Rows.Add(tabrow)

        tabrow = tbl.NewRow
        tabrow(0) = "JPC_xmin"
        tabrow(1) = JPC_xmin
        tbl.Rows.Add(tabrow)

        tabrow = tbl.NewRow
        tabrow(0) = "JPC_xmax"
        tabrow(1) = JPC_xmax
        tbl.Rows.Add(tabrow)

        tabrow = tbl.NewRow
        tabrow(0) = "JPC_xspacing"
        tabrow(1) = JPC_xspacing
        tbl.Rows.Add(tabrow)

        tabrow = tbl.NewRow
        tabrow(0) = "JPC_ymin"
        tabrow(1) = JPC_ymin
        tbl.Rows.Add(tabrow)

        tabrow = tbl.NewRow
        tabrow(0) = "JPC_ymax"
        tabrow(1) = JPC_ymax
        tbl.Rows.Add(tabrow)

        tabrow = tbl.NewRow
        tabrow(0) = "JPC_yspacing"
        tabrow(1) = JPC_yspacing
        tbl.Rows.Add(tabrow)

        Dim fs As System.IO.FileStream
        ' FileMode.Create replaces the contents of any file that already exists at this path.
        fs = New System.IO.FileStream(file, FileMode.Create)

        ' The XML is written as UTF-16 and covers every table in Projdat, including the numbered
        ' rows and the settings in table 3.
        Dim wri As XmlTextWriter = New XmlTextWriter(fs, System.Text.Encoding.Unicode)
        Projdat.WriteXml(wri)
        ' Closing the XmlTextWriter also closes the FileStream underneath it.
        wri.Close()

        ' currentfile is updated only after a successful write, so later plain saves go back to
        ' this file.
        currentfile = file
        Me.Text = "ETX 2 - " & file
        ' Only a plain save shows the status message; Timer1 is started with it, as it is with the
        ' other status messages in this file.
        If saveas = False Then
	    Timer1.Start()
            StatusBarPanel1.Text = "Input saved to file: " & currentfile
        End If
        Exit Function
save_err:
        ' fs is still Nothing if the error came before the stream was opened.
        If fs IsNot Nothing Then fs.Close()
        ' A failed save keeps the project's name, so a new project still asks for a file next time.
        prName = oldName
        TreeView1.Nodes(0).Text = "Project " & prName
        MsgBox("An error occurred while saving the file", MsgBoxStyle.OkOnly, "Error while saving file!")
        Save = False
    End Function

    Private Sub C1Command11_Click(sender As Object, e As C1.Win.C1Command.ClickEventArgs) Handles C1Command11.Click
	Dim frm As New frm_about
	frm.ShowDialog()
    End Sub

#Region "Single soil description"

    ''' <summary>
    ''' The PEC box may be left empty. Text that is not numeric, or is zero or less, is cleared and
    ''' a status message is shown. Other values are rewritten through CDbl, so "0050" becomes "50"
    ''' and "2.50" becomes "2.5" in a culture that uses a dot.
    ''' </summary>
    Private Sub TextBox1_Validated(sender As Object, e As EventArgs) Handles TextBox1.Validated
        If TextBox1.Text <> "" Then
            If Not IsNumeric(TextBox1.Text) Then
                Timer1.Start()
                StatusBarPanel1.Text = "Please enter only numeric values for the PEC"
                TextBox1.Text = Nothing
            ElseIf TextBox1.Text <= 0 Then
                Timer1.Start()
                StatusBarPanel1.Text = "Please enter only values higher than zero for the PEC"
                TextBox1.Text = Nothing
            Else
                TextBox1.Text = CStr(CDbl(TextBox1.Text))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Leave runs the same check, so the PEC is checked whenever focus moves out of the box.
    ''' </summary>
    Private Sub TextBox1_Leave(sender As Object, e As EventArgs) Handles TextBox1.Leave
        TextBox1_Validated(sender, e)
    End Sub

#End Region

#Region "test button"
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' The filter names the column "column2", but the loop reads index 1. It writes the base-10
        ' log of each value to the console, so 100 prints 2.
        Dim selrows As System.Data.DataRow() = Projdat.Tables(0).Select("column2 is not null")
        Dim i As Integer
        For i = 0 To selrows.GetLength(0) - 1
            Console.WriteLine(Math.Log10(selrows(i)(1)))
        Next
    End Sub

#End Region

#Region "Check decimal separator"
    ''' <summary>
    ''' When the selected column is 1 and the last KeyDown was the numpad decimal key, this
    ''' keystroke is dropped and deci is sent instead. StartEditing comes first so the sent text
    ''' goes into the cell editor. sender is late-bound, so both grids share this handler.
    ''' </summary>
    Private Sub fg_expdata_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fg_expdata.KeyPress, fg_inputtoxdata.KeyPress
        If sender.ColSel = 1 And decim = True Then
            e.Handled = True
            sender.StartEditing()
            SendKeys.Send(deci)
        End If
    End Sub

    ''' <summary>
    ''' This does the same job while a cell editor is already open.
    ''' </summary>
    Private Sub fg_expdata_KeyPressEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.KeyPressEditEventArgs) Handles fg_expdata.KeyPressEdit, fg_inputtoxdata.KeyPressEdit
        If sender.ColSel = 1 And decim = True Then
            e.Handled = True
            SendKeys.Send(deci)
        End If
    End Sub

    ''' <summary>
    ''' decim is set again on every KeyDown, so only the keystroke that directly follows a numpad
    ''' decimal press is replaced.
    ''' </summary>
    Private Sub fg_expdata_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fg_expdata.KeyDown, fg_inputtoxdata.KeyDown
        If e.KeyCode = Keys.Decimal Then
            decim = True
        Else
            decim = False
        End If
    End Sub

    Private Sub fg_expdata_KeyDownEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.KeyEditEventArgs) Handles fg_expdata.KeyDownEdit, fg_inputtoxdata.KeyDownEdit
        If e.KeyCode = Keys.Decimal Then
            decim = True
        Else
            decim = False
        End If
    End Sub
#End Region

#Region "edit doodah"
    ''' <summary>
    ''' editing stays True from StartEdit until AfterEdit on either grid.
    ''' </summary>
    Private Sub fg_inputtoxdata_StartEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fg_inputtoxdata.StartEdit
        editing = True
    End Sub

    Private Sub fg_inputtoxdata_AfterEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fg_inputtoxdata.AfterEdit
        editing = False
    End Sub

    Private Sub fg_expdata_AfterEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fg_expdata.AfterEdit
        editing = False
    End Sub

    Private Sub fg_expdata_StartEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fg_expdata.StartEdit
        editing = True
    End Sub

#End Region

#Region "update app"

    ''' <summary>
    ''' Any failure, such as no network, a bad XML file or a version that cannot be parsed, is
    ''' caught and ignored, and My.Settings is left unchanged. data(1), the stripped version, is not
    ''' stored.
    ''' </summary>
    Protected Sub checkupdate()
        Dim data() As String
        Try
            ' This downloads the file once just to test that it can be reached; updateInfo then
            ' loads it again.
            If CheckForInternetConnection(updateURI & "/version.xml") Then
                data = updateInfo(updateURI & "/version.xml")
                My.Settings.update = data(0)
                My.Settings.critical = data(3)
                My.Settings.updateinfo = data(2)
                My.Settings.supportURI = data(4)
                My.Settings.Save()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each value is the text of the first element with that tag name; a missing tag throws an
    ''' exception, which checkupdate catches.
    ''' </summary>
    Protected Function updateInfo(ByVal updateURI As String) As String()
        ' data(5) gives six slots, 0 to 5, and slot 5 is never filled.
        Dim data(5) As String
        Dim doc As New Xml.XmlDocument
        doc.Load(updateURI)

        Dim updversion As String
        Dim updinfo As String
        Dim supportinfo As String
        Dim critical As Boolean

        updversion = doc.GetElementsByTagName("currentversion")(0).InnerText
        updinfo = doc.GetElementsByTagName("updateinfo")(0).InnerText
        ' The tag text is converted to Boolean here, so "true" or "false" is expected. It is
        ' stored back in data(3) as the string "True" or "False".
        critical = doc.GetElementsByTagName("updatecritical")(0).InnerText
        supportinfo = doc.GetElementsByTagName("supportURI")(0).InnerText

        Dim updateavailable As String
        Dim currver As String = My.Settings.version
        ' Versions are compared as whole numbers once the dots are removed. For example, remote
        ' "2.1.0" becomes 210 and local "2.0.9" becomes 209, so an update is reported.
        updversion = updversion.Replace(".", "")
        currver = currver.Replace(".", "")

        If CInt(updversion) > (CInt(currver)) Then
            updateavailable = "true"
        Else
            updateavailable = "false"
        End If

        data(0) = updateavailable
        data(1) = updversion
        data(2) = updinfo
        data(3) = critical
        data(4) = supportinfo
        Return data
    End Function

    ''' <summary>
    ''' Returns True if a read stream to the URI can be opened; the stream is disposed at once. Any
    ''' exception gives False.
    ''' </summary>
    Protected Function CheckForInternetConnection(ByVal URI As String) As Boolean
        Try
            Using client = New Net.WebClient()
                Using stream = client.OpenRead(URI)
                    Return True
                End Using
            End Using
        Catch
            Return False
        End Try
    End Function

#End Region

End Class
