' Loads a project into the form, from a path given by the caller or one picked in a dialog. The
' first line of the file decides how it is read. A line starting with "!" marks an ETX 1.3 text
' file: its toxicity and exposure values are copied by position into the first two tables of
' Projdat, and a new project name is chosen so the source file is not overwritten. Any other file
' is read as XML straight into Projdat, and its label and preference tables are then pushed into
' controls and chart settings. Either way Go is called, and any exception resets the form to a new
' project.
Imports C1.Win.C1Chart
Imports C1.Win.C1FlexGrid
Imports System.IO
Imports System.Math
Imports System.Data
Imports System.Xml



Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' An empty file argument shows the open dialog. Any other value is used as the path directly,
    ''' with no dialog and no question about existing output.
    ''' </summary>
    Private Sub Open(Optional ByVal file As String = "")
        Dim tr As StreamReader = Nothing, fs As System.IO.FileStream = Nothing
        Try
            Dim openfile As String

            ' Only the dialog path asks before clearing output. When a path is passed in, the
            ' output tree and the output flag are left as they are.
            If file = "" Then
                Dim diagOpen As New OpenFileDialog
                diagOpen.Filter = "ETX 2.x/1.3 project files (*.etx)|*.etx|ETX 1.3 toxicity data files (*.tox)|*.tox"
                diagOpen.FilterIndex = 1
                If exportLocation <> "" Then
                    diagOpen.InitialDirectory = exportLocation
                Else : diagOpen.InitialDirectory = ""
                End If
                ' Cancelling, or answering No below, returns before Projdat or the tree selection
                ' is touched.
                If diagOpen.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                    diagOpen.Dispose()
                    Return
                Else
                    If output = True Then
                        If MsgBox("Opening this file will clear the current output, do you want to continue", MsgBoxStyle.YesNo, "Opening existing file") = MsgBoxResult.No Then
                            diagOpen.Dispose()
                            Return
                        Else : Me.outputnode.Nodes.Clear() : outputnode.ForeColor = Color.Gray : output = False
                        End If
                    End If
                End If
                openfile = diagOpen.FileName
                diagOpen.Dispose()
            Else : openfile = file
            End If

            ' The node selection and the clearing of Projdat happen before the file is opened. A
            ' failure from here on therefore reaches the catch with data already gone, and the
            ' catch replaces it with a new project.
            TreeView1.SelectedNode = TreeView1.Nodes(0).Nodes(0).Nodes(0)
            Projdat.Clear()
            tr = New StreamReader(openfile)
            Dim row As String

            row = tr.ReadLine
            ' Only the first line is checked. Leading blanks are ignored, so "  ! ETX" also counts
            ' as a 1.3 file.
            If Strings.Left(LTrim(row), 1) = "!" Then
                ' NewProject rebuilds the tables with empty rows. The loops below write into those
                ' rows by index and never add rows.
                NewProject(True)
                Do Until Strings.Left(LTrim(row), 16) = "! Number of Data" Or row Is Nothing
                    row = tr.ReadLine
                Loop
                If row Is Nothing Then MsgBox("Could not find any data in the selected file", MsgBoxStyle.Exclamation, "No data found in file") : tr.Close() : Exit Sub
                ' Skips header lines until one starts with a digit. A line beginning with "." gets
                ' a leading zero, so ".5" is read as the number "0.5" and not taken for a header.
                Do Until IsNumeric(Strings.Left(LTrim(row), 1)) Or row Is Nothing
                    row = tr.ReadLine
                    If Strings.Left(LTrim(row), 1) = "." Then row = "0" & LTrim(row)
                Loop
                If row Is Nothing Then MsgBox("Could not find any data in the selected file", MsgBoxStyle.Exclamation, "No data found in file") : tr.Close() : Exit Sub
                Dim n As Integer
                n = 0
                ' Reads consecutive lines that start with a digit. The first line that does not,
                ' or the end of the file, ends the toxicity block.
                Do Until Not IsNumeric(Strings.Left(LTrim(row), 1)) Or row Is Nothing
                    If IsNumeric(LTrim(row)) Then
                        ' Values are written by index into rows that must already exist. More data
                        ' lines than rows throws, and the load ends in the generic error message
                        ' with a new empty project.
                        Projdat.Tables(0).Rows(n).Item(1) = LTrim(row.Replace(".", deci))
                    Else
                        ' For a line such as "12.5 mg" with deci set to ",", InStr finds the space
                        ' at position 5. Left keeps "12,5 ", which is the value plus its trailing
                        ' space. The position is measured before the replace, which is correct
                        ' because swapping one character for another keeps the length.
                        Projdat.Tables(0).Rows(n).Item(1) = Strings.Left(LTrim(row.Replace(".", deci)), InStr(LTrim(row), " "))
                    End If
                    n = n + 1
                    row = tr.ReadLine
                    If Strings.Left(LTrim(row), 1) = "." Then row = "0" & LTrim(row)
                Loop
                ' Go runs once the toxicity values are in place. The exposure values read further
                ' down are stored without another call to Go.
                Me.Go()

                ' For "data.tox" the name becomes "data_ETX 2", then "data_ETX 2_1", "data_ETX
                ' 2_2" and so on while Dir$ finds that .etx file. Dir$ looks only in the current
                ' working directory, not in the folder of the source file.
                prName = System.IO.Path.GetFileNameWithoutExtension(openfile) & "_ETX 2"
                n = 1
                Do Until Dir$(prName & ".etx") = Nothing
                    prName = System.IO.Path.GetFileNameWithoutExtension(openfile) & "_ETX 2_" & n
                    n = n + 1
                Loop
                ' In this branch currentfile holds only the bare name with no directory.
                currentfile = prName & ".etx"
                TreeView1.Nodes(0).Text = "Project " & prName

                ' The exposure section is optional. If its marker, its count header or any numeric
                ' line is missing, control jumps to eind and the toxicity data already loaded is
                ' kept.
                Do Until Strings.Left(LTrim(row), 22) = "---------Exposure Data" Or row Is Nothing
                    row = tr.ReadLine
                Loop
                If row Is Nothing Then GoTo eind
                Do Until Strings.Left(LTrim(row), 16) = "! Number of Data" Or row Is Nothing
                    row = tr.ReadLine
                Loop
                If row Is Nothing Then GoTo eind
                Do Until IsNumeric(Strings.Left(LTrim(row), 1)) Or row Is Nothing
                    row = tr.ReadLine
                    If Strings.Left(LTrim(row), 1) = "." Then row = "0" & LTrim(row)
                Loop
                If row Is Nothing Then GoTo eind
                n = 0
                ' Same parsing as the toxicity block, including the leading-zero rule and the cut
                ' at the first space, but the values go into table 1.
                Do Until Not IsNumeric(Strings.Left(LTrim(row), 1)) Or row Is Nothing
                    If IsNumeric(LTrim(row)) Then
                        Projdat.Tables(1).Rows(n).Item(1) = LTrim(row.Replace(".", deci))
                    Else
                        Projdat.Tables(1).Rows(n).Item(1) = Strings.Left(LTrim(row.Replace(".", deci)), InStr(LTrim(row), " "))
                    End If
                    n = n + 1
                    row = tr.ReadLine
                    If Strings.Left(LTrim(row), 1) = "." Then row = "0" & LTrim(row)
                Loop
' edited is set so the converted project counts as unsaved until the user stores it under the new
' name.
eind:           If prName <> "NEW" Then
                    edited = True
                    MsgBox("You have opened an ETX 1.3 file. The original file will not be changed. When you save the current project, a new file will be created under a different name. Note that any meta data contained in the ETX 1.3 file is not stored in the new project.", MsgBoxStyle.Information, "ETX 2 successfully converted an ETX 1.3 file")
                End If
                tr.Close()
                Exit Sub
            Else : tr.Close()
            End If

            'Reading a new style, XML file
            fs = New System.IO.FileStream(openfile, FileMode.Open, FileAccess.Read)
            Dim r As New XmlTextReader(fs)
            ' With no resolver, the reader does not fetch external DTDs or entities named in the
            ' file.
            r.XmlResolver = Nothing
            ' ReadXml fills the data set that was cleared above. The code then expects labels in
            ' table 2 and preferences in table 3.
            Projdat.ReadXml(r)
            r.Close()
            Dim labellist As String
            labellist = ""

            Dim labelrows() As DataRow
            ' Each labelled row adds Item(1) and a pipe. Labels "A" and "B" give "A|B|", and the
            ' trailing pipe is cut to make the combo list "A|B". With no labels the label controls
            ' stay as they were.
            labelrows = Projdat.Tables(2).Select("label is not null")
            Dim i As Integer
            If labelrows.Length > 0 Then
                Me.Label43.Visible = True
                Me.actlabel = True
                TextBox3.Text = "From input file"
                TextBox3.Visible = True
                Button1.Visible = True
                For i = 0 To labelrows.Length - 1
                    labellist = labellist & labelrows(i).Item(1) & "|"
                Next
                labellist = Strings.Left(labellist, Len(labellist) - 1)
                fg_inputtoxdata.Cols(2).ComboList = labellist
            End If

            Dim prefdat As DataTable
            prefdat = Projdat.Tables(3)
            For i = 0 To prefdat.Rows.Count - 1
                ' Each preference row is a name in Item(0) and a value in Item(1). Names that
                ' match no Case are skipped. Values reach the fields and controls through implicit
                ' conversion, so a value that cannot be converted throws into the catch.
                Select Case CType(prefdat.Rows(i).Item(0), String)
                    Case "PEC"
                        TextBox1.Text = prefdat.Rows(i).Item(1)
                    Case "Small sample"
                        Dim test As Boolean
                        test = True
                        ' A value of -1 means the option is off and nothing changes. Any other
                        ' number turns the option on. For "5", the checkbox is ticked and TextBox7
                        ' shows 5. An empty value also turns the option on, with an empty
                        ' TextBox7.
                        If prefdat.Rows(i).Item(1) <> "" Then If CInt(prefdat.Rows(i).Item(1)) = -1 Then test = False
                        If test Then
                            donot = True
                            CheckBox1.Checked = True
                            TextBox7.Enabled = True
                            TextBox7.Text = prefdat.Rows(i).Item(1)
                            ComboBox5.Enabled = True
                            Me.TreeView1.Nodes(0).Nodes(0).Nodes(1).ForeColor = Color.Gray
                        End If
                    Case "Unit"
                        ComboBox1.Text = prefdat.Rows(i).Item(1)
                        ComboBox4.Text = prefdat.Rows(i).Item(1)
                    Case "Type"
                        ComboBox2.Text = prefdat.Rows(i).Item(1)
                    Case "Project"
                        ' A "Project" entry replaces the name shown at the tree root with the one
                        ' stored in the file.
                        prName = prefdat.Rows(i).Item(1)
                        TreeView1.Nodes(0).Text = "Project " & prName
                    Case "SSD_title"
                        SSD_title = prefdat.Rows(i).Item(1)
                    Case "SSD_tfont"
                        SSD_tfont = prefdat.Rows(i).Item(1)
                    Case "SSD_xaxis"
                        SSD_xaxis = prefdat.Rows(i).Item(1)
                    Case "SSD_yaxis"
                        SSD_yaxis = prefdat.Rows(i).Item(1)
                    Case "SSD_lfont"
                        SSD_lfont = prefdat.Rows(i).Item(1)
                    Case "SSD_linecol"
                        SSD_linecol = prefdat.Rows(i).Item(1)
                    Case "SSD_showlegend"
                        SSD_showlegend = prefdat.Rows(i).Item(1)
                    Case "SSD_xmin"
                        SSD_xmin = prefdat.Rows(i).Item(1)
                    Case "SSD_xmax"
                        SSD_xmax = prefdat.Rows(i).Item(1)
                    Case "SSD_xspacing"
                        SSD_xspacing = prefdat.Rows(i).Item(1)
                    Case "SSD_ymin"
                        SSD_ymin = prefdat.Rows(i).Item(1)
                    Case "SSD_ymax"
                        SSD_ymax = prefdat.Rows(i).Item(1)
                    Case "SSD_yspacing"
                        SSD_yspacing = prefdat.Rows(i).Item(1)
                    Case "freq_title"
                        freq_title = prefdat.Rows(i).Item(1)
                    Case "freq_tfont"
                        freq_tfont = prefdat.Rows(i).Item(1)
                    Case "freq_xaxis"
                        freq_xaxis = prefdat.Rows(i).Item(1)
                    Case "freq_yaxis"
                        freq_yaxis = prefdat.Rows(i).Item(1)
                    Case "freq_linecol"
                        freq_linecol = prefdat.Rows(i).Item(1)
                    Case "freq_barcol"
                        freq_barcol = prefdat.Rows(i).Item(1)
                    Case "JPC_title"
                        JPC_title = prefdat.Rows(i).Item(1)
                    Case "JPC_tfont"
                        JPC_tfont = prefdat.Rows(i).Item(1)
                    Case "JPC_xaxis"
                        JPC_xaxis = prefdat.Rows(i).Item(1)
                    Case "JPC_yaxis"
                        JPC_yaxis = prefdat.Rows(i).Item(1)
                    Case "JPC_linecol"
                        JPC_linecol = prefdat.Rows(i).Item(1)
                    Case "JPC_xmin"
                        JPC_xmin = prefdat.Rows(i).Item(1)
                    Case "JPC_xmax"
                        JPC_xmax = prefdat.Rows(i).Item(1)
                    Case "JPC_xspacing"
                        JPC_xspacing = prefdat.Rows(i).Item(1)
                    Case "JPC_ymin"
                        JPC_ymin = prefdat.Rows(i).Item(1)
                    Case "JPC_ymax"
                        JPC_ymax = prefdat.Rows(i).Item(1)
                    Case "JPC_yspacing"
                        JPC_yspacing = prefdat.Rows(i).Item(1)
                End Select
            Next

            ' Unlike the 1.3 branch, currentfile holds the full path here, so later saves write
            ' back to the opened file.
            currentfile = openfile
            Me.Text = "ETX 2.3 - " & openfile
            ' refreshprefs runs before Go so the loaded settings are applied first. edited is then
            ' cleared because nothing has changed since loading.
            refreshprefs()
            Me.Go()
            edited = False
            Exit Sub
        Catch ex As Exception
            ' Every failure ends here with one message. The file is let go, and the data set, which
            ' may already be cleared or partly filled, becomes a new unsaved project.
            If tr IsNot Nothing Then tr.Close()
            ' Either reader may still be open, depending on where the failure happened, so both
            ' are checked before closing.
            If fs IsNot Nothing Then fs.Close()
            MsgBox("An error occurred while opening the file", , "Error opening file!")
            NewProject(True)
            Exit Sub
        End Try
    End Sub


End Class
