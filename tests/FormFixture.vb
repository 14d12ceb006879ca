Imports System.Threading

<Assembly: Apartment(ApartmentState.STA)>

''' <summary>
''' Drives Form1 as the program joins it: the form is shown under Xvfb, data goes into the tables
''' behind its grids, and the menu commands run through their C1 commands. Dialogs are answered
''' as a user would, by Answer.
''' </summary>
Public MustInherit Class FormFixture

    Protected f As ETX.Form1
    Private timers As New List(Of System.Windows.Forms.Timer)

    ' Ten toxicity values; the expected figures below were worked out with Python from the same
    ' table row (n = 10) of src/etx.sql by linear interpolation in K, and with SciPy's normal
    ' distribution: log10 mean 1.10379, sd 0.59685.
    Protected ReadOnly ten() As Double = {1.2, 3.5, 4.8, 7.1, 10, 15, 22, 35, 60, 110}

    <SetUp>
    Public Sub ShowForm()
        f = New ETX.Form1()
        f.Show()
        Application.DoEvents()
    End Sub

    <TearDown>
    Public Sub DisposeForm()
        timers.ForEach(Sub(t) t.Dispose())
        f.Dispose()
    End Sub

    Protected Sub Toxicity(ByVal form As ETX.Form1, ByVal values() As Double)
        For i = 0 To values.Length - 1
            form.Projdat.Tables(0).Rows(i)(1) = values(i)
        Next
    End Sub

    ''' <summary>
    ''' Answers the modal dialogs that the next command opens, in turn: a String gives a file
    ''' dialog its file name or presses the message box button of that text; an Action works on
    ''' the program's own dialog.
    ''' </summary>
    Protected Sub Answer(ParamArray replies() As Object)
        Dim queue As New Queue(Of Object)(replies)
        Dim answered As New List(Of Form)
        Dim t As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim dlg As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Modal And Not answered.Contains(x))
                               If dlg Is Nothing Or queue.Count = 0 Then Exit Sub
                               answered.Add(dlg)
                               Dim reply As Object = queue.Dequeue()
                               If TypeOf reply Is Action(Of Form) Then
                                   CType(reply, Action(Of Form))(dlg)
                               ElseIf dlg.GetType().Name = "MessageBoxForm" Then
                                   CType(Find(dlg, Function(c) TypeOf c Is Button AndAlso c.Text = reply), Button).PerformClick()
                               Else
                                   Find(dlg, Function(c) TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown AndAlso c.GetType() Is GetType(ComboBox)).Text = reply
                                   CType(Find(dlg, Function(c) TypeOf c Is Button AndAlso (c.Text = "Save" Or c.Text = "Open")), Button).PerformClick()
                               End If
                           End Sub
        timers.Add(t)
        t.Start()
    End Sub

    Private Function Find(ByVal c As Control, ByVal match As Func(Of Control, Boolean)) As Control
        If match(c) Then Return c
        Return c.Controls.Cast(Of Control)().Select(Function(k) Find(k, match)).FirstOrDefault(Function(k) k IsNot Nothing)
    End Function

    Protected Function Cell(ByVal grid As C1.Win.C1FlexGrid.C1FlexGrid, ByVal col As Integer, ByVal rows As Integer) As Double()
        Return Enumerable.Range(1, rows).Select(Function(r) CDbl(grid(r, col))).ToArray()
    End Function

End Class
