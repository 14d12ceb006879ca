' Handles the export menu command: a click hands the work to export_alt and returns at once. The
' statements after that return build an Excel workbook from the form's state. Sheet 1 holds the
' input table rows, and CheckBox1 chooses whether a small-sample sheet or a
' hazardous-concentration sheet follows it. In the second case the flag full and TextBox1 decide
' whether a fraction-affected sheet and a third chart are added, which moves every later sheet up
' by one index. The thread culture is switched to en-US around the Excel calls and restored on
' both the success and error paths.
Imports C1.Win.C1FlexGrid
Imports System.Drawing.Printing
Imports System.Math
Imports System.Reflection

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The export writes straight to cells through late-bound Excel automation, so every oApp,
    ''' oWorkbook and oWorksheet member is resolved at run time. Any failure jumps to the handler at
    ''' export_err.
    ''' </summary>
    Private Sub C1Command5_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles C1Command5.Click
        export_alt()
        Exit Sub
        On Error GoTo export_err
        System.Windows.Forms.Application.DoEvents()
        Application.DoEvents()

        ' output being False means no results have been computed, so the grids would hold nothing
        ' worth exporting.
        If output = False Then
            MsgBox("Please (re)calculate your results before exporting", MsgBoxStyle.OkOnly, "No results calculated")
            Exit Sub
        End If

        Dim dlg As New System.Windows.Forms.SaveFileDialog
        ' Dir returns an empty string for a folder that does not exist, and VB treats Nothing and
        ' "" as equal here, so the saved folder is used only when it is still present.
        If Dir(exportLocation, FileAttribute.Directory) <> Nothing Then dlg.InitialDirectory = exportLocation
        dlg.Title = "Choose a name and location for your file"
        dlg.Filter = "excel files (*.xlsx)|*.xlsx"
        dlg.AddExtension = True
        dlg.FilterIndex = 1
        dlg.OverwritePrompt = True
        dlg.FileName = prName

        ' The wait cursor is set before the dialog opens, so the cancel path below has to reset it
        ' itself.
        Me.Cursor = Cursors.WaitCursor

        If dlg.ShowDialog() <> DialogResult.OK Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Dim target As String = dlg.FileName

        ' Letting pending messages run gives the closed dialog a chance to repaint before Excel is
        ' started.
        System.Windows.Forms.Application.DoEvents()
        Application.DoEvents()
        Dim oldCulture As System.Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' The previous culture is kept in oldCulture so that the success path and export_err can
        ' both put it back.
        Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim oWorkbook As Object
        Dim oWorksheet As Object
        Dim oApp As Object
        oApp = CreateObject("excel.application")

        oApp.DisplayAlerts = False
        oWorkbook = oApp.Workbooks.Add
        oWorksheet = oWorkbook.Worksheets(1)
        ' Sheet 1 layout: title in A1, column headers in A2:C2, and data rows from row 3 down.
        oWorksheet.Name = "Input data"
        oWorksheet.Cells(1, 1) = "Input toxicity data"
        oWorksheet.Cells(2, 1) = "Data no"
        oWorksheet.Cells(2, 2) = "Toxicity data"
        oWorksheet.Cells(2, 3) = "Label"
        ' Unit and type land in H7 and H8; an empty box or the placeholder text leaves the cell
        ' blank.
        If ComboBox1.Text <> Nothing And ComboBox1.Text <> "Enter a unit" Then oWorksheet.Cells(7, 8) = "Unit: " & ComboBox1.Text
        If ComboBox2.Text <> Nothing And ComboBox2.Text <> "Enter a type" Then oWorksheet.Cells(8, 8) = "Type: " & ComboBox2.Text

        ' When CheckBox1 is checked, only ten input rows and a two-sheet workbook are written.
        If CheckBox1.Checked = True Then
            oWorksheet.Cells(3, 5) = "Small sample method applied"
            oWorksheet.Cells(4, 5) = "Small sample standard deviation: " & TextBox7.Text
            For i = 0 To 9
                ' Row i of table 0 goes to sheet row 3+i, so row 0 lands in A3:C3 and row 9 in
                ' A12:C12; the table needs at least ten rows.
                oWorksheet.Cells(3 + i, 1) = Projdat.Tables(0).Rows(i).Item(0)
                oWorksheet.Cells(3 + i, 2) = Projdat.Tables(0).Rows(i).Item(1)
                oWorksheet.Cells(3 + i, 3) = Projdat.Tables(0).Rows(i).Item(2)
            Next
            ' This relies on the new workbook having a third sheet; removing it leaves only the
            ' input sheet and the small-sample sheet.
            oWorkbook.Worksheets(3).delete
            oWorksheet = oWorkbook.Worksheets(2)
            oWorksheet.Name = "Small sample output"
            oWorksheet.Cells(1, 1) = "Parameters"
            oWorksheet.Cells(2, 1) = "Name"
            oWorksheet.Cells(3, 1) = "mean"
            oWorksheet.Cells(4, 1) = "n"
            oWorksheet.Cells(5, 1) = "s.d."
            oWorksheet.Cells(2, 2) = "Value"
            ' The grid indexer reads cell (row, column), so grid rows 1 to 3 fill B3:C5 next to
            ' the mean, n and s.d. labels.
            oWorksheet.Cells(3, 2) = C1FlexGrid14(1, 1)
            oWorksheet.Cells(4, 2) = C1FlexGrid14(2, 1)
            oWorksheet.Cells(5, 2) = C1FlexGrid14(3, 1)
            oWorksheet.Cells(3, 3) = C1FlexGrid14(1, 2)
            oWorksheet.Cells(4, 3) = C1FlexGrid14(2, 2)
            oWorksheet.Cells(5, 3) = C1FlexGrid14(3, 2)

            oWorksheet.Cells(7, 1) = "HD5 (median) results)"
            oWorksheet.Cells(8, 1) = "Name"
            oWorksheet.Cells(9, 1) = "LL HD5"
            oWorksheet.Cells(10, 1) = "HD5 (median)"
            oWorksheet.Cells(11, 1) = "UL HD5"
            oWorksheet.Cells(8, 2) = "Value (mg/kg bwt)"
            ' The HD5 grid rows 1 to 3 go to B9:C11, with the value in column B and the
            ' extrapolation factor in column C.
            oWorksheet.Cells(9, 2) = C1FlexGrid15(1, 1)
            oWorksheet.Cells(10, 2) = C1FlexGrid15(2, 1)
            oWorksheet.Cells(11, 2) = C1FlexGrid15(3, 1)
            oWorksheet.Cells(8, 3) = "Extrapolation factor (EF)"
            oWorksheet.Cells(9, 3) = C1FlexGrid15(1, 2)
            oWorksheet.Cells(10, 3) = C1FlexGrid15(2, 2)
            oWorksheet.Cells(11, 3) = C1FlexGrid15(3, 2)
        Else
            oWorksheet.Cells(1, 5) = "Input PEC"
            oWorksheet.Cells(2, 5) = "Data no"
            oWorksheet.Cells(2, 6) = "Exposure data"
            ' Each of the 200 rows copies toxicity data from table 0 into A:C and exposure data
            ' from table 1 into E:F, so both tables need 200 rows.
            For i = 0 To 199
                oWorksheet.Cells(3 + i, 1) = Projdat.Tables(0).Rows(i).Item(0)
                oWorksheet.Cells(3 + i, 2) = Projdat.Tables(0).Rows(i).Item(1)
                oWorksheet.Cells(3 + i, 3) = Projdat.Tables(0).Rows(i).Item(2)
                oWorksheet.Cells(3 + i, 5) = Projdat.Tables(1).Rows(i).Item(0)
                oWorksheet.Cells(3 + i, 6) = Projdat.Tables(1).Rows(i).Item(1)
            Next
            oWorksheet = oWorkbook.Worksheets(2)
            oWorksheet.Name = "Hazardous concentration"
            oWorksheet.Cells(1, 1) = "Parameters of the normal distribution"
            ' Header row 0 of the grid is copied too, so grid cell (0,0) becomes A2 and the 4x3
            ' block fills A2:C5.
            For i = 0 To 3
                For j = 0 To 2
                    oWorksheet.Cells(2 + i, 1 + j) = C1FlexGrid1(i, j)
                Next
            Next

            oWorksheet.Cells(7, 1) = "HC5 results"
            ' The 5x4 HC5 block fills A8:D12; each later section starts one blank row below the
            ' previous one (A15:C18, A21:D25, A28:C31).
            For i = 0 To 4
                For j = 0 To 3
                    oWorksheet.Cells(8 + i, 1 + j) = C1FlexGrid2(i, j)
                Next
            Next

            oWorksheet.Cells(14, 1) = "FA At HC5 results"
            For i = 0 To 3
                For j = 0 To 2
                    oWorksheet.Cells(15 + i, 1 + j) = C1FlexGrid8(i, j)
                Next
            Next
            oWorksheet.Cells(20, 1) = "HC50 results"
            For i = 0 To 4
                For j = 0 To 3
                    oWorksheet.Cells(21 + i, 1 + j) = C1FlexGrid9(i, j)
                Next
            Next
            oWorksheet.Cells(27, 1) = "FA At HC50 results"
            For i = 0 To 3
                For j = 0 To 2
                    oWorksheet.Cells(28 + i, 1 + j) = C1FlexGrid10(i, j)
                Next
            Next
            ' The fraction-affected sheet and the chart sheets after it depend on this condition,
            ' and it changes where goodness-of-fit lands: sheet 4 here, sheet 3 in the Else
            ' branch.
            If full = True Or TextBox1.Text <> "" Then


                oWorksheet = oWorkbook.Worksheets(3)
                oWorksheet.Name = "Fraction affected"
                oWorksheet.Cells(1, 1) = "FA results"
                For i = 0 To 3
                    For j = 0 To 2
                        oWorksheet.Cells(2 + i, 1 + j) = C1FlexGrid11(i, j)
                    Next
                Next

                oWorksheet.Cells(7, 1) = "Expected Ecological Risk"
                For i = 0 To 3
                    For j = 0 To 2
                        oWorksheet.Cells(8 + i, 1 + j) = C1FlexGrid12(i, j)
                    Next
                Next

                ' The first argument of Add is Before and the second is After, so passing sheet 3
                ' as After makes the new sheet Worksheets(4).
                oWorkbook.Worksheets.Add(Missing.Value, oWorkbook.Worksheets(3))

                oWorksheet = oWorkbook.Worksheets(4)
                oWorksheet.Name = "Goodness-of-fit toxdata"
                oWorksheet.Cells(1, 1) = "Anderson-Darling test for normality"

                For i = 0 To 4
                    For j = 0 To 2
                        ' The 5x3 Anderson-Darling grid fills A2:C6, and its statistic and sample
                        ' size sit beside it in E4:F5.
                        oWorksheet.Cells(2 + i, 1 + j) = C1FlexGrid3(i, j)
                    Next
                Next
                oWorksheet.Cells(4, 5) = "AD Statistic:"
                oWorksheet.Cells(5, 5) = "n:"
                ' The statistic is written from the numeric field, while n is taken from its
                ' label's text.
                oWorksheet.Cells(4, 6) = dbl_AD
                oWorksheet.Cells(5, 6) = n_ad.Text


                oWorksheet.Cells(8, 1) = "Kolmogorov-Smirnov test for normality"
                For i = 0 To 4
                    For j = 0 To 2
                        ' The Kolmogorov-Smirnov block fills A9:C13 and Cramer von Mises fills
                        ' A16:C20, each with its statistic pair in E:F two rows below the block's
                        ' start.
                        oWorksheet.Cells(9 + i, 1 + j) = C1FlexGrid5(i, j)
                    Next
                Next
                oWorksheet.Cells(11, 5) = "KS Statistic:"
                oWorksheet.Cells(12, 5) = "n:"
                oWorksheet.Cells(11, 6) = dbl_KS
                oWorksheet.Cells(12, 6) = n_ks.Text

                oWorksheet.Cells(15, 1) = "Cramer von Mises test for normality"
                For i = 0 To 4
                    For j = 0 To 2
                        oWorksheet.Cells(16 + i, 1 + j) = C1FlexGrid6(i, j)
                    Next
                Next
                oWorksheet.Cells(18, 5) = "CM Statistic:"
                oWorksheet.Cells(19, 5) = "n:"
                oWorksheet.Cells(18, 6) = dbl_CM
                oWorksheet.Cells(19, 6) = n_cm.Text

                oWorkbook.Worksheets.Add(Missing.Value, oWorkbook.Worksheets(4))

                oWorksheet = oWorkbook.Worksheets(5)
                oWorksheet.Name = "SSD"
                ' Paste inserts whatever is on the clipboard, so this step relies on SaveImage
                ' placing the 800x600 bitmap there. Selecting A2 first anchors the picture's
                ' top-left corner.
                C1Chart2.SaveImage(System.Drawing.Imaging.ImageFormat.Bmp, New Size(800, 600))
                oWorksheet.Cells(2, 1).select
                oWorksheet.Paste

                oWorkbook.Worksheets.Add(Missing.Value, oWorkbook.Worksheets(5))
                oWorksheet = oWorkbook.Worksheets(6)
                oWorksheet.Name = "FrDist"
                C1Chart3.SaveImage(System.Drawing.Imaging.ImageFormat.Bmp, New Size(800, 600))
                oWorksheet.Cells(2, 1).select
                oWorksheet.Paste

                ' The JPC chart sheet is added only when full is True, not when the branch was
                ' entered because TextBox1 holds text.
                If full = True Then
                    oWorkbook.Worksheets.Add(Missing.Value, oWorkbook.Worksheets(6))
                    oWorksheet = oWorkbook.Worksheets(7)
                    oWorksheet.Name = "JPC"
                    C1Chart4.SaveImage(System.Drawing.Imaging.ImageFormat.Bmp, New Size(800, 600))
                    oWorksheet.Cells(2, 1).select
                    oWorksheet.Paste
                End If

            Else
                ' Without the fraction-affected sheet, goodness-of-fit takes sheet 3 and the SSD
                ' and FrDist charts take sheets 4 and 5.
                oWorksheet = oWorkbook.Worksheets(3)
                oWorksheet.Name = "Goodness-of-fit toxdata"
                oWorksheet.Cells(1, 1) = "Anderson-Darling test for normality"

                For i = 0 To 4
                    For j = 0 To 2
                        oWorksheet.Cells(2 + i, 1 + j) = C1FlexGrid3(i, j)
                    Next
                Next
                oWorksheet.Cells(4, 5) = "AD Statistic:"
                oWorksheet.Cells(5, 5) = "n:"
                oWorksheet.Cells(4, 6) = dbl_AD
                oWorksheet.Cells(5, 6) = n_ad.Text


                oWorksheet.Cells(8, 1) = "Kolmogorov-Smirnov test for normality"
                For i = 0 To 4
                    For j = 0 To 2
                        oWorksheet.Cells(9 + i, 1 + j) = C1FlexGrid5(i, j)
                    Next
                Next
                oWorksheet.Cells(11, 5) = "KS Statistic:"
                oWorksheet.Cells(12, 5) = "n:"
                oWorksheet.Cells(11, 6) = dbl_KS
                oWorksheet.Cells(12, 6) = n_ks.Text

                oWorksheet.Cells(15, 1) = "Cramer von Mises test for normality"
                For i = 0 To 4
                    For j = 0 To 2
                        oWorksheet.Cells(16 + i, 1 + j) = C1FlexGrid6(i, j)
                    Next
                Next
                oWorksheet.Cells(18, 5) = "CM Statistic:"
                oWorksheet.Cells(19, 5) = "n:"
                oWorksheet.Cells(18, 6) = dbl_CM
                oWorksheet.Cells(19, 6) = n_cm.Text

                oWorkbook.Worksheets.Add(Missing.Value, oWorkbook.Worksheets(3))

                oWorksheet = oWorkbook.Worksheets(4)
                oWorksheet.Name = "SSD"
                C1Chart2.SaveImage(System.Drawing.Imaging.ImageFormat.Bmp, New Size(800, 600))
                oWorksheet.Cells(2, 1).select
                oWorksheet.Paste

                oWorkbook.Worksheets.Add(Missing.Value, oWorkbook.Worksheets(4))
                oWorksheet = oWorkbook.Worksheets(5)
                oWorksheet.Name = "FrDist"
                C1Chart3.SaveImage(System.Drawing.Imaging.ImageFormat.Bmp, New Size(800, 600))
                oWorksheet.Cells(2, 1).select
                oWorksheet.Paste
            End If
        End If
        ' Activating the input sheet makes the workbook show that sheet first when it is saved or
        ' opened.
        oWorkbook.Worksheets(1).activate

        oApp.DisplayAlerts = True
        ' Delete an existing file
        If Dir(target) <> "" Then Kill(target)
        ' Save workbook
        oWorkbook.SaveAs(target)
        Me.Cursor = Cursors.Default
        Dim answer As MsgBoxResult
        answer = MsgBox("Your file " & target & " is ready. Do you want to open it now?", MsgBoxStyle.YesNo, "Export completed")
        If answer = MsgBoxResult.Yes Then
            ' Choosing Yes leaves the Excel instance running and makes it visible with the new
            ' workbook open. Choosing No closes that instance.
            oApp.Visible = True
        Else
            oApp.Quit
        End If
        Threading.Thread.CurrentThread.CurrentCulture = oldCulture
        ' Clearing the three variables drops this method's references to the late-bound Excel
        ' objects.
        oWorksheet = Nothing
        oWorkbook = Nothing
        oApp = Nothing
        Exit Sub
export_err:
        Me.Cursor = Cursors.Default
        MsgBox("An error occured while exporting, please make sure that a version of Microsoft Excel 97 or higher is installed on your PC", MsgBoxStyle.OkOnly, "Export aborted")
        ' Resume Next stops a failing Quit from re-entering the handler, for example when
        ' CreateObject never produced oApp; GoTo 0 then restores normal error raising.
        On Error Resume Next
        oApp.Quit
        Threading.Thread.CurrentThread.CurrentCulture = oldCulture
        On Error GoTo 0
    End Sub


End Class
