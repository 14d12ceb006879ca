' Builds and tears down the main form: the constructor sets its state fields before the designer
' creates the controls, and Dispose releases the designer's component container.
Imports C1.Win.C1FlexGrid

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "


    ''' <summary>
    ''' The component container is released only on an explicit dispose, while the base cleanup runs
    ''' on every call.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Public Sub New()
        MyBase.New()

        ' These fields get their starting values before InitializeComponent runs, so they are
        ' already set when the controls are created.
        updateURI = "http://www.updates.example/ETX"
        editing = False
        conn = New OleDb.OleDbConnection()
        outputnode = New System.Windows.Forms.TreeNode()
        output = False
        edited = False
        actlabel = False

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private WithEvents C1CommandLink4 As C1.Win.C1Command.C1CommandLink
#End Region

End Class
