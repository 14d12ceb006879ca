' Stands in for Excel's automation interface (Microsoft.Office.Interop.Excel), which needs the
' Excel program. This stand-in keeps the workbook in memory and writes it as .xlsx with ClosedXML.
' It has only the members that the program's export calls.

Namespace Microsoft.Office.Interop.Excel

    ''' <summary>
    ''' The Excel program as the export sees it. There is no program to show, so Visible and
    ''' DisplayAlerts are only kept and Quit does nothing.
    ''' </summary>
    Public Class Application

        Private ReadOnly _workbooks As New Workbooks()

        ''' <summary>Kept as given; the stand-in never asks anything.</summary>
        Public Property DisplayAlerts As Boolean = True

        ''' <summary>Kept as given; nothing is shown.</summary>
        Public Property Visible As Boolean

        Public ReadOnly Property Workbooks As Workbooks
            Get
                Return _workbooks
            End Get
        End Property

        ''' <summary>Ends this "instance". Saved files stay.</summary>
        Public Sub Quit()
        End Sub

    End Class

    ''' <summary>The open workbooks of an Application.</summary>
    Public Class Workbooks

        Friend Sub New()
        End Sub

        ''' <summary>Opens a new workbook with three sheets, Sheet1 to Sheet3.</summary>
        Public Function Add() As Workbook
            Return New Workbook()
        End Function

    End Class

End Namespace
