Imports Microsoft.Office
Imports Microsoft.Office.Interop
Imports System.Drawing
Imports System.Drawing.Color
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "methods"

#Region "miscellaneous functions"

#Region "Export Alternative"
    ''' <summary>
    ''' Writes the calculated results to a new Excel workbook through Interop and then lets the user
    ''' open it. The layout depends on the small sample switch and on whether fraction affected
    ''' results exist.
    ''' </summary>
    Private Sub export_alt()

        'export results to excel file (new switch argument from version 1.1. Types to be esp. used by ETX Windows services).

        Application.DoEvents()

        Application.DoEvents()

        ' The output flag marks that results are calculated. Without it, the grids would hold
        ' nothing to export.
        If output = False Then

            MsgBox("Please (re)calculate your results before exporting", MsgBoxStyle.OkOnly, "No results calculated")
            Return

        End If

        Dim sfd As New SaveFileDialog

        ' This text is the placeholder shown when no export directory was chosen.
        If exportLocation <> "<Browse for a directory>" Then

            ' The initial directory is used only when the stored path still exists as a directory.
            ' Otherwise the dialog opens at its default location.
            If FileSystem.Dir(exportLocation, FileAttribute.Directory) <> Nothing Then

                sfd.InitialDirectory = exportLocation

            End If

        End If

        sfd.Title = "Choose a name and location for your file"
        sfd.Filter = "excel files (*.xlsx)|*.xlsx"
        sfd.AddExtension = True
        sfd.FilterIndex = 1
        sfd.OverwritePrompt = True
        sfd.FileName = prName
        ' The wait cursor covers the dialog and the whole export. Every exit path must reset it.
        Me.Cursor = Cursors.WaitCursor

        ' A cancelled dialog leaves Excel unstarted and the culture unchanged, so only the cursor
        ' needs resetting.
        If sfd.ShowDialog <> DialogResult.OK Then

            'exports cancelled; quitting the procedure 
            Me.Cursor = Cursors.Default

            Return
        End If

        Dim filnam As String = sfd.FileName

        Application.DoEvents()

        Application.DoEvents()


        'save current culture and set culture to US
        Dim currCult As System.Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        On Error GoTo export_err

        ' Numbers are passed to Excel as strings further down, so the thread must use a "."
        ' decimal separator while Excel reads them. The saved culture is put back after saving.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")

        'make object App of type Microsoft.Office.Interop.Excel.Application
        Dim App As New Microsoft.Office.Interop.Excel.Application

        'make sure MS Excel does not alert during the export procedure
        App.DisplayAlerts = False

        'add a workbook to the excel application
        Dim book As Excel.Workbook = App.Workbooks.Add

        'excess worksheets are deleted
        While book.Worksheets.Count > 3
            ' Deleting sheet 1 repeatedly leaves exactly three sheets, so the fixed Item(1) to
            ' Item(3) indices below always refer to existing sheets.
            book.Worksheets(1).delete
        End While

        'new worksheets are added
        While book.Worksheets.Count < 3
            book.Worksheets.Add()
        End While

        'first worksheet is chosen 
        Dim sheet As Excel.Worksheet = book.Worksheets.Item(1)

        'FIRST WORKSHEET: PROJECT DATA
        '-----------------------------------------------------------------------------

        sheet.Name = "Input data"

        sheet.Rows.Cells(1, 1).value = "Input toxicity data"

        sheet.Rows.Cells(2, 1).value = "Data no"
        sheet.Rows.Cells(2, 2).value = "Toxicity data"
        sheet.Rows.Cells(2, 3).value = "Label"

        ' The placeholder texts are not written. Only a real unit or type goes to H7 or H8.
        If ComboBox1.Text <> Nothing And ComboBox1.Text <> "Enter a unit" Then
            sheet.Rows.Cells(7, 8).value = "Unit: " & ComboBox1.Text
        End If

        If ComboBox2.Text <> Nothing And ComboBox2.Text <> "Enter a type" Then
            sheet.Rows.Cells(8, 8).value = "Type: " & ComboBox2.Text
        End If

        'RIGHT INFO IN CELLS
        '-----------------------------------------------------------------------------

        'fill first 10 rows with toxicity data and labels
        Dim i As Integer

        ' Small sample output exports only 10 toxicity rows and no exposure data.
        If CheckBox1.Checked = True Then 'if small sample method applied...(new switch for version 1.1 for sa standards export) 

            sheet.Rows.Cells(3, 5).value = "Small sample method applied"

            sheet.Rows.Cells(4, 5).value = "Small sample standard deviation: " & TextBox7.Text

            For i = 0 To 9

                ' Rows 3 to 12 are filled. Table 0 must have at least 10 rows, or Rows(i) fails.
                sheet.Rows.Cells(3 + i, 1).value = Projdat.Tables(0).Rows(i).Item(0)
                sheet.Rows.Cells(3 + i, 2).value = Projdat.Tables(0).Rows(i).Item(1)
                sheet.Rows.Cells(3 + i, 3).value = Projdat.Tables(0).Rows(i).Item(2)

            Next

            'the third worksheet is not needed for the small sample output
            book.Worksheets(3).delete()

            'SECOND WORKSHEET
            '-----------------------------------------------------------------------------

            'second worksheet is chosen and appropriately labelled

            sheet = book.Worksheets.Item(2)
            ' Sheet 3 is gone, so this workbook ends up with only two sheets.
            sheet.Name = "Small sample output"

            sheet.Rows.Cells(1, 1).value = "Parameters"

            sheet.Rows.Cells(2, 1) = "Name"
            sheet.Rows.Cells(3, 1) = "mean"
            sheet.Rows.Cells(4, 1) = "n"
            sheet.Rows.Cells(5, 1) = "s.d."

            sheet.Rows.Cells(2, 2) = "Value"

            'fill B3 to C5 with parameters of the toxdata distribution
            sheet.Rows.Cells(3, 2) = C1FlexGrid14(1, 1)
            sheet.Rows.Cells(4, 2) = C1FlexGrid14(2, 1)
            sheet.Rows.Cells(5, 2) = C1FlexGrid14(3, 1)

            sheet.Rows.Cells(3, 3) = C1FlexGrid14(1, 2)
            sheet.Rows.Cells(4, 3) = C1FlexGrid14(2, 2)
            sheet.Rows.Cells(5, 3) = C1FlexGrid14(3, 2)

            'fill A7 onwards with HD5 results

            sheet.Rows.Cells(7, 1) = "HD5 (median) results)"

            sheet.Rows.Cells(8, 1) = "Name"
            sheet.Rows.Cells(9, 1) = "LL HD5"
            sheet.Rows.Cells(10, 1) = "HD5 (median)"
            sheet.Rows.Cells(11, 1) = "UL HD5"

            sheet.Rows.Cells(8, 2) = "Value (mg/kg bwt)"

            'fill it up with values of lowerlimit, HD5 en upperlimit

            sheet.Rows.Cells(9, 2) = C1FlexGrid15(1, 1)
            sheet.Rows.Cells(10, 2) = C1FlexGrid15(2, 1)
            sheet.Rows.Cells(11, 2) = C1FlexGrid15(3, 1)

            sheet.Rows.Cells(8, 3) = "Extrapolation factor (EF)"

            sheet.Rows.Cells(9, 3) = C1FlexGrid15(1, 2)
            sheet.Rows.Cells(10, 3) = C1FlexGrid15(2, 2)
            sheet.Rows.Cells(11, 3) = C1FlexGrid15(3, 2)

        Else 'no small sample method applied 

            'note: normal method switch (small sample switch argument: only used for Types - not for ETX windows services).


            sheet.Rows.Cells(1, 5) = "Input PEC"

            sheet.Rows.Cells(2, 5) = "Data no"
            sheet.Rows.Cells(2, 6) = "Exposure data"

            ' Rows 3 to 202 are filled. Both tables must have at least 200 rows.
            For i = 0 To 199

                sheet.Rows.Cells(3 + i, 1) = Projdat.Tables(0).Rows(i)(0)
                sheet.Rows.Cells(3 + i, 2) = Projdat.Tables(0).Rows(i)(1)
                sheet.Rows.Cells(3 + i, 3) = Projdat.Tables(0).Rows(i)(2)

                sheet.Rows.Cells(3 + i, 5) = Projdat.Tables(1).Rows(i)(0)
                sheet.Rows.Cells(3 + i, 6) = Projdat.Tables(1).Rows(i)(1)

            Next

            'SECOND WORKSHEET
            '-----------------------------------------------------------------------------

            'second worksheet is chosen and appropriately labelled

            sheet = book.Worksheets.Item(2)
            sheet.Name = "Hazardous concentration"

            sheet.Rows.Cells(1, 1) = "Parameters of the normal distribution"

            'fill A2 to C5 with parameters of the toxdata distribution

            Dim j As Integer

            For i = 0 To 3
                For j = 0 To 2
                    ' Grid row 0 is copied too, so the grid's own header lands in row 2.
                    sheet.Rows.Cells(2 + i, 1 + j) = C1FlexGrid1(i, j)
                Next
            Next

            'fill cells A7 to D12 with HC5 results

            sheet.Rows.Cells(7, 1) = "HC5 results"

            Dim cellRange As C1.Win.C1FlexGrid.CellRange = Nothing

            For i = 0 To 4
                For j = 0 To 3

                    cellRange = C1FlexGrid2.GetCellRange(i, j)

                    If IsNumeric(cellRange.Data) Then
                        ' Under the en-US culture a number such as 0.0123 becomes the text
                        ' "0.0123", which Excel reads back as a number.
                        sheet.Rows.Cells(8 + i, 1 + j) = cellRange.Data.ToString  'these cells represent results (as number)
                    Else
                        sheet.Rows.Cells(8 + i, 1 + j) = cellRange.Data 'names and units (as string)
                    End If

                Next
            Next

            'fA: fill in the next rows with the fraction affected results

            sheet.Rows.Cells(14, 1) = "FA At HC5 results"

            For i = 0 To 3
                For j = 0 To 2
                    sheet.Rows.Cells(15 + i, 1 + j) = C1FlexGrid8(i, j)
                Next
            Next

            'fill cells A20 to D25 with HC50 results

            sheet.Rows.Cells(20, 1) = "HC50 results"

            For i = 0 To 4
                For j = 0 To 3
                    sheet.Rows.Cells(21 + i, 1 + j) = C1FlexGrid9(i, j)
                Next
            Next

            'fill cells A27 to C31 with FA at HC50 results

            sheet.Rows.Cells(27, 1) = "FA At HC50 results"

            For i = 0 To 3
                For j = 0 To 2
                    sheet.Rows.Cells(28 + i, 1 + j) = C1FlexGrid10(i, j)
                Next
            Next

            'add fraction affected sheet if manual input is switched off or full calculations

            If full Or TextBox1.Text <> "" Then

                'THIRD WORKSHEET
                '-----------------------------------------------------------------------------

                'third worksheet is chosen and appropriately labelled

                sheet = book.Worksheets.Item(3)
                sheet.Name = "Fraction affected"

                sheet.Rows.Cells(1, 1) = "FA results"

                For i = 0 To 3
                    For j = 0 To 2
                        sheet.Rows.Cells(2 + i, 1 + j) = C1FlexGrid11(i, j)
                    Next
                Next

                sheet.Rows.Cells(7, 1) = "Expected Ecological Risk"

                For i = 0 To 3
                    For j = 0 To 2
                        sheet.Rows.Cells(8 + i, 1 + j) = C1FlexGrid12(i, j)
                    Next
                Next

                'FOURTH WORKSHEET
                '-----------------------------------------------------------------------------

                book.Worksheets.Add(, book.Worksheets.Item(3))
                ' Adding after Item(3) puts the new sheet at position 4, so Item(4) is the sheet
                ' that was just added. Each later Add follows the same pattern.
                sheet = book.Worksheets.Item(4)
                sheet.Name = "Goodness-of-fit toxdata"

                sheet.Rows.Cells(1, 1) = "Anderson-Darling test for normality"

                For i = 0 To 4
                    For j = 0 To 2
                        sheet.Rows.Cells(2 + i, 1 + j) = C1FlexGrid3(i, j)
                    Next
                Next

                sheet.Rows.Cells(4, 5) = "AD Statistic:"
                sheet.Rows.Cells(5, 5) = "n:"

                sheet.Rows.Cells(4, 6) = dbl_AD
                ' The n values are copied from the text boxes as displayed.
                sheet.Rows.Cells(5, 6) = n_ad.Text

                'A8 onwards
                sheet.Rows.Cells(8, 1) = "Kolmogorov-Smirnov test for normality"

                For i = 0 To 4
                    For j = 0 To 2
                        sheet.Rows.Cells(9 + i, 1 + j) = C1FlexGrid5(i, j)
                    Next
                Next

                sheet.Rows.Cells(11, 5) = "KS Statistic:"
                sheet.Rows.Cells(12, 5) = "n:"

                sheet.Rows.Cells(11, 6) = dbl_KS
                sheet.Rows.Cells(12, 6) = n_ks.Text

                'A15 onwards
                sheet.Rows.Cells(15, 1) = "Cramer von Mises test for normality"

                For i = 0 To 4
                    For j = 0 To 2
                        sheet.Rows.Cells(16 + i, 1 + j) = C1FlexGrid6(i, j)
                    Next
                Next

                sheet.Rows.Cells(18, 5) = "CM Statistic:"
                sheet.Rows.Cells(19, 5) = "n:"

                sheet.Rows.Cells(18, 6) = dbl_CM
                sheet.Rows.Cells(19, 6) = n_cm.Text

                'FIFTH worksheet (new worksheet with SSD chart (design switch: if full calc. or only fa-calc. no SSD charts are exported)

                With book.Worksheets

                    ' Adding after the last sheet keeps the chart sheets in order after the
                    ' goodness-of-fit sheet.
                    .Add(, .Item(4)) 'make sure the new sheet is positioned AFTER the previous sheet


                    'select paste (used only in combination with .Paste below, when .SaveImage is complete)
                    sheet = book.Worksheets.Item(5)
                    sheet.Name = "SSD"

                    'select image, make sure to take entire chart

                    C1Chart2.SaveImage(Imaging.ImageFormat.Bmp, New Size(800, 600))

                    sheet.Rows.Cells(2, 1).select()
                    ' The image is anchored at the selected cell A2, leaving row 1 free.
                    sheet.paste()

                    .Add(, .Item(5)) 'make sure the new sheet is positioned AFTER the previous sheet

                    sheet = book.Worksheets.Item(6)
                    sheet.Name = "FrDist"

                    C1Chart3.SaveImage(Imaging.ImageFormat.Bmp, New Size(800, 600))

                    sheet.Rows.Cells(2, 1).select()
                    sheet.paste()

                    ' The JPC chart is exported only for full calculations.
                    If full = True Then


                        .Add(, .Item(6)) 'make sure the new sheet is positioned AFTER the previous sheet

                        sheet = book.Worksheets.Item(7)
                        sheet.Name = "JPC"

                        C1Chart4.SaveImage(Imaging.ImageFormat.Bmp, New Size(800, 600))

                        sheet.Rows.Cells(2, 1).select()
                        sheet.paste()

                    End If


                End With

            Else

                'no fraction affected sheet: the goodness-of-fit and chart sheets follow directly

                'THIRD WORKSHEET
                '-----------------------------------------------------------------------------

                'third worksheet is chosen and appropriately labelled

                sheet = book.Worksheets.Item(3)
                ' Without fraction affected results, sheet 3 takes the goodness-of-fit tests, and
                ' the chart sheets become sheets 4 and 5.
                sheet.Name = "Goodness-of-fit toxdata"

                sheet.Rows.Cells(1, 1) = "Anderson-Darling test for normality"

                For i = 0 To 4
                    For j = 0 To 2
                        sheet.Rows.Cells(2 + i, 1 + j) = C1FlexGrid3(i, j)
                    Next
                Next

                sheet.Rows.Cells(4, 5) = "AD Statistic:"
                sheet.Rows.Cells(5, 5) = "n:"

                sheet.Rows.Cells(4, 6) = dbl_AD
                sheet.Rows.Cells(5, 6) = n_ad.Text

                'A8 onwards
                sheet.Rows.Cells(8, 1) = "Kolmogorov-Smirnov test for normality"

                For i = 0 To 4
                    For j = 0 To 2
                        sheet.Rows.Cells(9 + i, 1 + j) = C1FlexGrid5(i, j)
                    Next
                Next

                sheet.Rows.Cells(11, 5) = "KS Statistic:"
                sheet.Rows.Cells(12, 5) = "n:"

                sheet.Rows.Cells(11, 6) = dbl_KS
                sheet.Rows.Cells(12, 6) = n_ks.Text

                'A15 onwards
                sheet.Rows.Cells(15, 1) = "Cramer von Mises test for normality"

                For i = 0 To 4
                    For j = 0 To 2
                        sheet.Rows.Cells(16 + i, 1 + j) = C1FlexGrid6(i, j)
                    Next
                Next

                sheet.Rows.Cells(18, 5) = "CM Statistic:"
                sheet.Rows.Cells(19, 5) = "n:"

                sheet.Rows.Cells(18, 6) = dbl_CM
                sheet.Rows.Cells(19, 6) = n_cm.Text

                'FOURTH worksheet (new worksheet with SSD chart)

                With book.Worksheets

                    .Add(, .Item(3)) 'make sure the new sheet is positioned AFTER the previous sheet


                    'select paste (used only in combination with .Paste below, when .SaveImage is complete)

                    sheet = book.Worksheets.Item(4)
                    sheet.Name = "SSD"

                    'select image, make sure to take entire chart

                    C1Chart2.SaveImage(Imaging.ImageFormat.Bmp, New Size(800, 600))

                    sheet.Rows.Cells(2, 1).select()
                    sheet.paste()

                    .Add(, .Item(4)) 'make sure the new sheet is positioned AFTER the previous sheet

                    sheet = book.Worksheets.Item(5)
                    sheet.Name = "FrDist"

                    C1Chart3.SaveImage(Imaging.ImageFormat.Bmp, New Size(800, 600))

                    sheet.Rows.Cells(2, 1).select()
                    sheet.paste()

                End With


            End If

        End If

        'finally, activate first sheet
        book.Worksheets(1).activate()
        '-----------------------------------------------------------------------------

        'restore MS Excel alerts
        '-----------------------------------------------------------------------------		
        App.DisplayAlerts = True

        'check if file already exists; if so: delete it

        If FileSystem.Dir(filnam, FileAttribute.Normal) <> "" Then
            ' Alerts are back on at this point, so an existing file would make SaveAs prompt the
            ' user again. The user already confirmed the overwrite in the save dialog.
            FileSystem.Kill(filnam)
        End If

        'save as, using variable "filnam"
        book.SaveAs(FileName:=filnam)

        'put back to normal
        Me.Cursor = Cursors.Default

        If MsgBox("Your file " & filnam & " is ready. Do you want to open it now?", MsgBoxStyle.YesNo, "Export completed") = MsgBoxResult.Yes Then
            ' Excel stays running with the workbook open, so it is handed to the user instead of
            ' being quit.
            App.Visible = True
        Else
            ' Closing Excel here ends the instance this export started.
            App.Quit()
        End If

        'restore currculture
        Threading.Thread.CurrentThread.CurrentCulture = currCult

        sheet = Nothing
        book = Nothing
        App = Nothing

        Return

        'give error message if an error something goes wrong during the export procedure
        '-----------------------------------------------------------------------------
export_err:
        Me.Cursor = Cursors.Default


        MsgBox("An error occured while exporting, please make sure that a version of Microsoft Excel 97 or higher is installed on your PC", MsgBoxStyle.OkOnly, "Export aborted")
        On Error Resume Next
        App.Quit()

        'restore currculture
        Threading.Thread.CurrentThread.CurrentCulture = currCult

        On Error GoTo 0 'restore normal error handling


    End Sub

#End Region

#End Region

#End Region

End Class
