Partial Public Class etxDataSet
    Inherits Global.System.Data.DataSet
    
    Private tablepaf5c As paf5cDataTable
    
    Private tablepaf50c As paf50cDataTable
    
    Private tablepaf95c As paf95cDataTable
    
    Private tablepreferences As preferencesDataTable
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public ReadOnly Property paf5c() As paf5cDataTable
        Get
            Return Me.tablepaf5c
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public ReadOnly Property paf50c() As paf50cDataTable
        Get
            Return Me.tablepaf50c
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public ReadOnly Property paf95c() As paf95cDataTable
        Get
            Return Me.tablepaf95c
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public ReadOnly Property preferences() As preferencesDataTable
        Get
            Return Me.tablepreferences
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "etxDataSet"
        Me.tablepaf5c = New paf5cDataTable()
        MyBase.Tables.Add(Me.tablepaf5c)
        Me.tablepaf50c = New paf50cDataTable()
        MyBase.Tables.Add(Me.tablepaf50c)
        Me.tablepaf95c = New paf95cDataTable()
        MyBase.Tables.Add(Me.tablepaf95c)
        Me.tablepreferences = New preferencesDataTable()
        MyBase.Tables.Add(Me.tablepreferences)
    End Sub
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub paf5cRowChangeEventHandler(ByVal sender As Object, ByVal e As paf5cRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub paf50cRowChangeEventHandler(ByVal sender As Object, ByVal e As paf50cRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub paf95cRowChangeEventHandler(ByVal sender As Object, ByVal e As paf95cRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub preferencesRowChangeEventHandler(ByVal sender As Object, ByVal e As preferencesRowChangeEvent)
    
    Partial Public Class paf50cDataTable
        Inherits Global.System.Data.TypedTableBase(Of paf50cRow)

        Private columnn As Global.System.Data.DataColumn

        Private _column_50 As Global.System.Data.DataColumn

        Private _column_45 As Global.System.Data.DataColumn

        Private _column_40 As Global.System.Data.DataColumn

        Private _column_35 As Global.System.Data.DataColumn

        Private _column_30 As Global.System.Data.DataColumn

        Private _column_25 As Global.System.Data.DataColumn

        Private _column_20 As Global.System.Data.DataColumn

        Private _column_15 As Global.System.Data.DataColumn

        Private _column_10 As Global.System.Data.DataColumn

        Private _column_5 As Global.System.Data.DataColumn

        Private column0 As Global.System.Data.DataColumn

        Private column5 As Global.System.Data.DataColumn

        Private column10 As Global.System.Data.DataColumn

        Private column15 As Global.System.Data.DataColumn

        Private column20 As Global.System.Data.DataColumn

        Private column25 As Global.System.Data.DataColumn

        Private column30 As Global.System.Data.DataColumn

        Private column35 As Global.System.Data.DataColumn

        Private column40 As Global.System.Data.DataColumn

        Private column45 As Global.System.Data.DataColumn

        Private column50 As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "paf50c"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event paf50cRowChanging As paf50cRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event paf50cRowChanged As paf50cRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event paf50cRowDeleting As paf50cRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event paf50cRowDeleted As paf50cRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Private Sub InitClass()
            Me.columnn = New Global.System.Data.DataColumn("n", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnn)
            Me._column_50 = New Global.System.Data.DataColumn("-50", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._column_50.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_column_50")
            Me._column_50.ExtendedProperties.Add("Generator_UserColumnName", "-50")
            MyBase.Columns.Add(Me._column_50)
            Me._column_45 = New Global.System.Data.DataColumn("-45", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._column_45.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_column_45")
            Me._column_45.ExtendedProperties.Add("Generator_UserColumnName", "-45")
            MyBase.Columns.Add(Me._column_45)
            Me._column_40 = New Global.System.Data.DataColumn("-40", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._column_40.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_column_40")
            Me._column_40.ExtendedProperties.Add("Generator_UserColumnName", "-40")
            MyBase.Columns.Add(Me._column_40)
            Me._column_35 = New Global.System.Data.DataColumn("-35", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._column_35.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_column_35")
            Me._column_35.ExtendedProperties.Add("Generator_UserColumnName", "-35")
            MyBase.Columns.Add(Me._column_35)
            Me._column_30 = New Global.System.Data.DataColumn("-30", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._column_30.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_column_30")
            Me._column_30.ExtendedProperties.Add("Generator_UserColumnName", "-30")
            MyBase.Columns.Add(Me._column_30)
            Me._column_25 = New Global.System.Data.DataColumn("-25", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._column_25.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_column_25")
            Me._column_25.ExtendedProperties.Add("Generator_UserColumnName", "-25")
            MyBase.Columns.Add(Me._column_25)
            Me._column_20 = New Global.System.Data.DataColumn("-20", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._column_20.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_column_20")
            Me._column_20.ExtendedProperties.Add("Generator_UserColumnName", "-20")
            MyBase.Columns.Add(Me._column_20)
            Me._column_15 = New Global.System.Data.DataColumn("-15", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._column_15.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_column_15")
            Me._column_15.ExtendedProperties.Add("Generator_UserColumnName", "-15")
            MyBase.Columns.Add(Me._column_15)
            Me._column_10 = New Global.System.Data.DataColumn("-10", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._column_10.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_column_10")
            Me._column_10.ExtendedProperties.Add("Generator_UserColumnName", "-10")
            MyBase.Columns.Add(Me._column_10)
            Me._column_5 = New Global.System.Data.DataColumn("-5", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._column_5.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_column_5")
            Me._column_5.ExtendedProperties.Add("Generator_UserColumnName", "-5")
            MyBase.Columns.Add(Me._column_5)
            Me.column0 = New Global.System.Data.DataColumn("0", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.column0.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column0")
            Me.column0.ExtendedProperties.Add("Generator_UserColumnName", "0")
            MyBase.Columns.Add(Me.column0)
            Me.column5 = New Global.System.Data.DataColumn("5", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.column5.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column5")
            Me.column5.ExtendedProperties.Add("Generator_UserColumnName", "5")
            MyBase.Columns.Add(Me.column5)
            Me.column10 = New Global.System.Data.DataColumn("10", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.column10.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column10")
            Me.column10.ExtendedProperties.Add("Generator_UserColumnName", "10")
            MyBase.Columns.Add(Me.column10)
            Me.column15 = New Global.System.Data.DataColumn("15", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.column15.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column15")
            Me.column15.ExtendedProperties.Add("Generator_UserColumnName", "15")
            MyBase.Columns.Add(Me.column15)
            Me.column20 = New Global.System.Data.DataColumn("20", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.column20.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column20")
            Me.column20.ExtendedProperties.Add("Generator_UserColumnName", "20")
            MyBase.Columns.Add(Me.column20)
            Me.column25 = New Global.System.Data.DataColumn("25", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.column25.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column25")
            Me.column25.ExtendedProperties.Add("Generator_UserColumnName", "25")
            MyBase.Columns.Add(Me.column25)
            Me.column30 = New Global.System.Data.DataColumn("30", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.column30.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column30")
            Me.column30.ExtendedProperties.Add("Generator_UserColumnName", "30")
            MyBase.Columns.Add(Me.column30)
            Me.column35 = New Global.System.Data.DataColumn("35", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.column35.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column35")
            Me.column35.ExtendedProperties.Add("Generator_UserColumnName", "35")
            MyBase.Columns.Add(Me.column35)
            Me.column40 = New Global.System.Data.DataColumn("40", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.column40.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column40")
            Me.column40.ExtendedProperties.Add("Generator_UserColumnName", "40")
            MyBase.Columns.Add(Me.column40)
            Me.column45 = New Global.System.Data.DataColumn("45", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.column45.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column45")
            Me.column45.ExtendedProperties.Add("Generator_UserColumnName", "45")
            MyBase.Columns.Add(Me.column45)
            Me.column50 = New Global.System.Data.DataColumn("50", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.column50.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column50")
            Me.column50.ExtendedProperties.Add("Generator_UserColumnName", "50")
            MyBase.Columns.Add(Me.column50)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public Function Newpaf50cRow() As paf50cRow
            Return CType(Me.NewRow, paf50cRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Protected Overrides Function NewRowFromBuilder(builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New paf50cRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(paf50cRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Protected Overrides Sub OnRowChanged(e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.paf50cRowChangedEvent) Is Nothing) Then
                RaiseEvent paf50cRowChanged(Me, New paf50cRowChangeEvent(CType(e.Row, paf50cRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Protected Overrides Sub OnRowChanging(e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.paf50cRowChangingEvent) Is Nothing) Then
                RaiseEvent paf50cRowChanging(Me, New paf50cRowChangeEvent(CType(e.Row, paf50cRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Protected Overrides Sub OnRowDeleted(e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.paf50cRowDeletedEvent) Is Nothing) Then
                RaiseEvent paf50cRowDeleted(Me, New paf50cRowChangeEvent(CType(e.Row, paf50cRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Protected Overrides Sub OnRowDeleting(e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.paf50cRowDeletingEvent) Is Nothing) Then
                RaiseEvent paf50cRowDeleting(Me, New paf50cRowChangeEvent(CType(e.Row, paf50cRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public Sub Removepaf50cRow(row As paf50cRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public Shared Function GetTypedTableSchema(xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As etxDataSet = New etxDataSet()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "paf50cDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0

                            Do While ((s1.Position <> s1.Length) _
                                        AndAlso (s1.ReadByte = s2.ReadByte))


                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If

                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close()
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close()
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>
    Partial Public Class paf5cDataTable
        Inherits Global.System.Data.TypedTableBase(Of paf5cRow)

        Private columnn As Global.System.Data.DataColumn

        Private _column_50 As Global.System.Data.DataColumn

        Private _column_45 As Global.System.Data.DataColumn

        Private _column_40 As Global.System.Data.DataColumn

        Private _column_35 As Global.System.Data.DataColumn

        Private _column_30 As Global.System.Data.DataColumn

        Private _column_25 As Global.System.Data.DataColumn

        Private _column_20 As Global.System.Data.DataColumn

        Private _column_15 As Global.System.Data.DataColumn

        Private _column_10 As Global.System.Data.DataColumn

        Private _column_5 As Global.System.Data.DataColumn

        Private column0 As Global.System.Data.DataColumn

        Private column5 As Global.System.Data.DataColumn

        Private column10 As Global.System.Data.DataColumn

        Private column15 As Global.System.Data.DataColumn

        Private column20 As Global.System.Data.DataColumn

        Private column25 As Global.System.Data.DataColumn

        Private column30 As Global.System.Data.DataColumn

        Private column35 As Global.System.Data.DataColumn

        Private column40 As Global.System.Data.DataColumn

        Private column45 As Global.System.Data.DataColumn

        Private column50 As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public Sub New()
            MyBase.New()
            Me.TableName = "paf5c"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Friend Sub New(table As Global.System.Data.DataTable)
            MyBase.New()
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Protected Sub New(info As Global.System.Runtime.Serialization.SerializationInfo, context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public ReadOnly Property nColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnn
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public ReadOnly Property __50Column() As Global.System.Data.DataColumn
            Get
                Return Me._column_50
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public ReadOnly Property __45Column() As Global.System.Data.DataColumn
            Get
                Return Me._column_45
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public ReadOnly Property __40Column() As Global.System.Data.DataColumn
            Get
                Return Me._column_40
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public ReadOnly Property __35Column() As Global.System.Data.DataColumn
            Get
                Return Me._column_35
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public ReadOnly Property __30Column() As Global.System.Data.DataColumn
            Get
                Return Me._column_30
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public ReadOnly Property __25Column() As Global.System.Data.DataColumn
            Get
                Return Me._column_25
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public ReadOnly Property __20Column() As Global.System.Data.DataColumn
            Get
                Return Me._column_20
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public ReadOnly Property __15Column() As Global.System.Data.DataColumn
            Get
                Return Me._column_15
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public ReadOnly Property __10Column() As Global.System.Data.DataColumn
            Get
                Return Me._column_10
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public ReadOnly Property __5Column() As Global.System.Data.DataColumn
            Get
                Return Me._column_5
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public ReadOnly Property _0Column() As Global.System.Data.DataColumn
            Get
                Return Me.column0
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public ReadOnly Property _5Column() As Global.System.Data.DataColumn
            Get
                Return Me.column5
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public ReadOnly Property _10Column() As Global.System.Data.DataColumn
            Get
                Return Me.column10
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public ReadOnly Property _15Column() As Global.System.Data.DataColumn
            Get
                Return Me.column15
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public ReadOnly Property _20Column() As Global.System.Data.DataColumn
            Get
                Return Me.column20
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public ReadOnly Property _25Column() As Global.System.Data.DataColumn
            Get
                Return Me.column25
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public ReadOnly Property _30Column() As Global.System.Data.DataColumn
            Get
                Return Me.column30
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public ReadOnly Property _35Column() As Global.System.Data.DataColumn
            Get
                Return Me.column35
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public ReadOnly Property _40Column() As Global.System.Data.DataColumn
            Get
                Return Me.column40
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public ReadOnly Property _45Column() As Global.System.Data.DataColumn
            Get
                Return Me.column45
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public ReadOnly Property _50Column() As Global.System.Data.DataColumn
            Get
                Return Me.column50
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),
         Global.System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Default Public ReadOnly Property Item(index As Integer) As paf5cRow
            Get
                Return CType(Me.Rows(index), paf5cRow)
            End Get
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public Event paf5cRowChanging As paf5cRowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public Event paf5cRowChanged As paf5cRowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public Event paf5cRowDeleting As paf5cRowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public Event paf5cRowDeleted As paf5cRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub Addpaf5cRow(ByVal row As paf5cRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function Addpaf5cRow( _
                    ByVal n As Integer,  _
                    ByVal __50 As Double,  _
                    ByVal __45 As Double,  _
                    ByVal __40 As Double,  _
                    ByVal __35 As Double,  _
                    ByVal __30 As Double,  _
                    ByVal __25 As Double,  _
                    ByVal __20 As Double,  _
                    ByVal __15 As Double,  _
                    ByVal __10 As Double,  _
                    ByVal __5 As Double,  _
                    ByVal _0 As Double,  _
                    ByVal _5 As Double,  _
                    ByVal _10 As Double,  _
                    ByVal _15 As Double,  _
                    ByVal _20 As Double,  _
                    ByVal _25 As Double,  _
                    ByVal _30 As Double,  _
                    ByVal _35 As Double,  _
                    ByVal _40 As Double,  _
                    ByVal _45 As Double,  _
                    ByVal _50 As Double) As paf5cRow
            Dim rowpaf5cRow As paf5cRow = CType(Me.NewRow,paf5cRow)
            Dim columnValuesArray() As Object = New Object() {n, __50, __45, __40, __35, __30, __25, __20, __15, __10, __5, _0, _5, _10, _15, _20, _25, _30, _35, _40, _45, _50}
            rowpaf5cRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowpaf5cRow)
            Return rowpaf5cRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As paf5cDataTable = CType(MyBase.Clone,paf5cDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New paf5cDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnn = MyBase.Columns("n")
            Me._column_50 = MyBase.Columns("-50")
            Me._column_45 = MyBase.Columns("-45")
            Me._column_40 = MyBase.Columns("-40")
            Me._column_35 = MyBase.Columns("-35")
            Me._column_30 = MyBase.Columns("-30")
            Me._column_25 = MyBase.Columns("-25")
            Me._column_20 = MyBase.Columns("-20")
            Me._column_15 = MyBase.Columns("-15")
            Me._column_10 = MyBase.Columns("-10")
            Me._column_5 = MyBase.Columns("-5")
            Me.column0 = MyBase.Columns("0")
            Me.column5 = MyBase.Columns("5")
            Me.column10 = MyBase.Columns("10")
            Me.column15 = MyBase.Columns("15")
            Me.column20 = MyBase.Columns("20")
            Me.column25 = MyBase.Columns("25")
            Me.column30 = MyBase.Columns("30")
            Me.column35 = MyBase.Columns("35")
            Me.column40 = MyBase.Columns("40")
            Me.column45 = MyBase.Columns("45")
            Me.column50 = MyBase.Columns("50")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnn = New Global.System.Data.DataColumn("n", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnn)
            Me._column_50 = New Global.System.Data.DataColumn("-50", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._column_50.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_column_50")
            Me._column_50.ExtendedProperties.Add("Generator_UserColumnName", "-50")
            MyBase.Columns.Add(Me._column_50)
            Me._column_45 = New Global.System.Data.DataColumn("-45", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._column_45.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_column_45")
            Me._column_45.ExtendedProperties.Add("Generator_UserColumnName", "-45")
            MyBase.Columns.Add(Me._column_45)
            Me._column_40 = New Global.System.Data.DataColumn("-40", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._column_40.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_column_40")
            Me._column_40.ExtendedProperties.Add("Generator_UserColumnName", "-40")
            MyBase.Columns.Add(Me._column_40)
            Me._column_35 = New Global.System.Data.DataColumn("-35", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._column_35.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_column_35")
            Me._column_35.ExtendedProperties.Add("Generator_UserColumnName", "-35")
            MyBase.Columns.Add(Me._column_35)
            Me._column_30 = New Global.System.Data.DataColumn("-30", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._column_30.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_column_30")
            Me._column_30.ExtendedProperties.Add("Generator_UserColumnName", "-30")
            MyBase.Columns.Add(Me._column_30)
            Me._column_25 = New Global.System.Data.DataColumn("-25", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._column_25.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_column_25")
            Me._column_25.ExtendedProperties.Add("Generator_UserColumnName", "-25")
            MyBase.Columns.Add(Me._column_25)
            Me._column_20 = New Global.System.Data.DataColumn("-20", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._column_20.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_column_20")
            Me._column_20.ExtendedProperties.Add("Generator_UserColumnName", "-20")
            MyBase.Columns.Add(Me._column_20)
            Me._column_15 = New Global.System.Data.DataColumn("-15", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._column_15.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_column_15")
            Me._column_15.ExtendedProperties.Add("Generator_UserColumnName", "-15")
            MyBase.Columns.Add(Me._column_15)
            Me._column_10 = New Global.System.Data.DataColumn("-10", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._column_10.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_column_10")
            Me._column_10.ExtendedProperties.Add("Generator_UserColumnName", "-10")
            MyBase.Columns.Add(Me._column_10)
            Me._column_5 = New Global.System.Data.DataColumn("-5", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._column_5.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_column_5")
            Me._column_5.ExtendedProperties.Add("Generator_UserColumnName", "-5")
            MyBase.Columns.Add(Me._column_5)
            Me.column0 = New Global.System.Data.DataColumn("0", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.column0.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column0")
            Me.column0.ExtendedProperties.Add("Generator_UserColumnName", "0")
            MyBase.Columns.Add(Me.column0)
            Me.column5 = New Global.System.Data.DataColumn("5", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.column5.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column5")
            Me.column5.ExtendedProperties.Add("Generator_UserColumnName", "5")
            MyBase.Columns.Add(Me.column5)
            Me.column10 = New Global.System.Data.DataColumn("10", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.column10.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column10")
            Me.column10.ExtendedProperties.Add("Generator_UserColumnName", "10")
            MyBase.Columns.Add(Me.column10)
            Me.column15 = New Global.System.Data.DataColumn("15", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.column15.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column15")
            Me.column15.ExtendedProperties.Add("Generator_UserColumnName", "15")
            MyBase.Columns.Add(Me.column15)
            Me.column20 = New Global.System.Data.DataColumn("20", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.column20.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column20")
            Me.column20.ExtendedProperties.Add("Generator_UserColumnName", "20")
            MyBase.Columns.Add(Me.column20)
            Me.column25 = New Global.System.Data.DataColumn("25", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.column25.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column25")
            Me.column25.ExtendedProperties.Add("Generator_UserColumnName", "25")
            MyBase.Columns.Add(Me.column25)
            Me.column30 = New Global.System.Data.DataColumn("30", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.column30.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column30")
            Me.column30.ExtendedProperties.Add("Generator_UserColumnName", "30")
            MyBase.Columns.Add(Me.column30)
            Me.column35 = New Global.System.Data.DataColumn("35", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.column35.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column35")
            Me.column35.ExtendedProperties.Add("Generator_UserColumnName", "35")
            MyBase.Columns.Add(Me.column35)
            Me.column40 = New Global.System.Data.DataColumn("40", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.column40.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column40")
            Me.column40.ExtendedProperties.Add("Generator_UserColumnName", "40")
            MyBase.Columns.Add(Me.column40)
            Me.column45 = New Global.System.Data.DataColumn("45", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.column45.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column45")
            Me.column45.ExtendedProperties.Add("Generator_UserColumnName", "45")
            MyBase.Columns.Add(Me.column45)
            Me.column50 = New Global.System.Data.DataColumn("50", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.column50.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column50")
            Me.column50.ExtendedProperties.Add("Generator_UserColumnName", "50")
            MyBase.Columns.Add(Me.column50)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function Newpaf5cRow() As paf5cRow
            Return CType(Me.NewRow,paf5cRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New paf5cRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(paf5cRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent paf5cRowChanged(Me, New paf5cRowChangeEvent(CType(e.Row,paf5cRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent paf5cRowChanging(Me, New paf5cRowChangeEvent(CType(e.Row,paf5cRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent paf5cRowDeleted(Me, New paf5cRowChangeEvent(CType(e.Row,paf5cRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent paf5cRowDeleting(Me, New paf5cRowChangeEvent(CType(e.Row,paf5cRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub Removepaf5cRow(ByVal row As paf5cRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As etxDataSet = New etxDataSet()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "paf5cDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class paf95cDataTable
        Inherits Global.System.Data.TypedTableBase(Of paf95cRow)
        
        Private columnn As Global.System.Data.DataColumn
        
        Private _column_50 As Global.System.Data.DataColumn
        
        Private _column_45 As Global.System.Data.DataColumn
        
        Private _column_40 As Global.System.Data.DataColumn
        
        Private _column_35 As Global.System.Data.DataColumn
        
        Private _column_30 As Global.System.Data.DataColumn
        
        Private _column_25 As Global.System.Data.DataColumn
        
        Private _column_20 As Global.System.Data.DataColumn
        
        Private _column_15 As Global.System.Data.DataColumn
        
        Private _column_10 As Global.System.Data.DataColumn
        
        Private _column_5 As Global.System.Data.DataColumn
        
        Private column0 As Global.System.Data.DataColumn
        
        Private column5 As Global.System.Data.DataColumn
        
        Private column10 As Global.System.Data.DataColumn
        
        Private column15 As Global.System.Data.DataColumn
        
        Private column20 As Global.System.Data.DataColumn
        
        Private column25 As Global.System.Data.DataColumn
        
        Private column30 As Global.System.Data.DataColumn
        
        Private column35 As Global.System.Data.DataColumn
        
        Private column40 As Global.System.Data.DataColumn
        
        Private column45 As Global.System.Data.DataColumn
        
        Private column50 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "paf95c"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property nColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property __50Column() As Global.System.Data.DataColumn
            Get
                Return Me._column_50
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property __45Column() As Global.System.Data.DataColumn
            Get
                Return Me._column_45
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property __40Column() As Global.System.Data.DataColumn
            Get
                Return Me._column_40
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property __35Column() As Global.System.Data.DataColumn
            Get
                Return Me._column_35
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property __30Column() As Global.System.Data.DataColumn
            Get
                Return Me._column_30
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property __25Column() As Global.System.Data.DataColumn
            Get
                Return Me._column_25
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property __20Column() As Global.System.Data.DataColumn
            Get
                Return Me._column_20
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property __15Column() As Global.System.Data.DataColumn
            Get
                Return Me._column_15
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property __10Column() As Global.System.Data.DataColumn
            Get
                Return Me._column_10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property __5Column() As Global.System.Data.DataColumn
            Get
                Return Me._column_5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property _0Column() As Global.System.Data.DataColumn
            Get
                Return Me.column0
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property _5Column() As Global.System.Data.DataColumn
            Get
                Return Me.column5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property _10Column() As Global.System.Data.DataColumn
            Get
                Return Me.column10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property _15Column() As Global.System.Data.DataColumn
            Get
                Return Me.column15
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property _20Column() As Global.System.Data.DataColumn
            Get
                Return Me.column20
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property _25Column() As Global.System.Data.DataColumn
            Get
                Return Me.column25
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property _30Column() As Global.System.Data.DataColumn
            Get
                Return Me.column30
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property _35Column() As Global.System.Data.DataColumn
            Get
                Return Me.column35
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property _40Column() As Global.System.Data.DataColumn
            Get
                Return Me.column40
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property _45Column() As Global.System.Data.DataColumn
            Get
                Return Me.column45
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property _50Column() As Global.System.Data.DataColumn
            Get
                Return Me.column50
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As paf95cRow
            Get
                Return CType(Me.Rows(index),paf95cRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event paf95cRowChanging As paf95cRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event paf95cRowChanged As paf95cRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event paf95cRowDeleting As paf95cRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event paf95cRowDeleted As paf95cRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub Addpaf95cRow(ByVal row As paf95cRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function Addpaf95cRow(ByVal n As Integer, ByVal __50 As Double, ByVal __45 As Double, ByVal __40 As Double, ByVal __35 As Double, ByVal __30 As Double, ByVal __25 As Double, ByVal __20 As Double, ByVal __15 As Double, ByVal __10 As Double, ByVal __5 As Double, ByVal _0 As Double, ByVal _5 As Double, ByVal _10 As Double, ByVal _15 As Double, ByVal _20 As Double, ByVal _25 As Double, ByVal _30 As Double, ByVal _35 As Double, ByVal _40 As Double, ByVal _45 As Double, ByVal _50 As Double) As paf95cRow
            Dim rowpaf95cRow As paf95cRow = CType(Me.NewRow,paf95cRow)
            Dim columnValuesArray() As Object = New Object() {n, __50, __45, __40, __35, __30, __25, __20, __15, __10, __5, _0, _5, _10, _15, _20, _25, _30, _35, _40, _45, _50}
            rowpaf95cRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowpaf95cRow)
            Return rowpaf95cRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As paf95cDataTable = CType(MyBase.Clone,paf95cDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New paf95cDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnn = MyBase.Columns("n")
            Me._column_50 = MyBase.Columns("-50")
            Me._column_45 = MyBase.Columns("-45")
            Me._column_40 = MyBase.Columns("-40")
            Me._column_35 = MyBase.Columns("-35")
            Me._column_30 = MyBase.Columns("-30")
            Me._column_25 = MyBase.Columns("-25")
            Me._column_20 = MyBase.Columns("-20")
            Me._column_15 = MyBase.Columns("-15")
            Me._column_10 = MyBase.Columns("-10")
            Me._column_5 = MyBase.Columns("-5")
            Me.column0 = MyBase.Columns("0")
            Me.column5 = MyBase.Columns("5")
            Me.column10 = MyBase.Columns("10")
            Me.column15 = MyBase.Columns("15")
            Me.column20 = MyBase.Columns("20")
            Me.column25 = MyBase.Columns("25")
            Me.column30 = MyBase.Columns("30")
            Me.column35 = MyBase.Columns("35")
            Me.column40 = MyBase.Columns("40")
            Me.column45 = MyBase.Columns("45")
            Me.column50 = MyBase.Columns("50")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnn = New Global.System.Data.DataColumn("n", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnn)
            Me._column_50 = New Global.System.Data.DataColumn("-50", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._column_50.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_column_50")
            Me._column_50.ExtendedProperties.Add("Generator_UserColumnName", "-50")
            MyBase.Columns.Add(Me._column_50)
            Me._column_45 = New Global.System.Data.DataColumn("-45", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._column_45.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_column_45")
            Me._column_45.ExtendedProperties.Add("Generator_UserColumnName", "-45")
            MyBase.Columns.Add(Me._column_45)
            Me._column_40 = New Global.System.Data.DataColumn("-40", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._column_40.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_column_40")
            Me._column_40.ExtendedProperties.Add("Generator_UserColumnName", "-40")
            MyBase.Columns.Add(Me._column_40)
            Me._column_35 = New Global.System.Data.DataColumn("-35", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._column_35.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_column_35")
            Me._column_35.ExtendedProperties.Add("Generator_UserColumnName", "-35")
            MyBase.Columns.Add(Me._column_35)
            Me._column_30 = New Global.System.Data.DataColumn("-30", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._column_30.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_column_30")
            Me._column_30.ExtendedProperties.Add("Generator_UserColumnName", "-30")
            MyBase.Columns.Add(Me._column_30)
            Me._column_25 = New Global.System.Data.DataColumn("-25", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._column_25.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_column_25")
            Me._column_25.ExtendedProperties.Add("Generator_UserColumnName", "-25")
            MyBase.Columns.Add(Me._column_25)
            Me._column_20 = New Global.System.Data.DataColumn("-20", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._column_20.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_column_20")
            Me._column_20.ExtendedProperties.Add("Generator_UserColumnName", "-20")
            MyBase.Columns.Add(Me._column_20)
            Me._column_15 = New Global.System.Data.DataColumn("-15", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._column_15.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_column_15")
            Me._column_15.ExtendedProperties.Add("Generator_UserColumnName", "-15")
            MyBase.Columns.Add(Me._column_15)
            Me._column_10 = New Global.System.Data.DataColumn("-10", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._column_10.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_column_10")
            Me._column_10.ExtendedProperties.Add("Generator_UserColumnName", "-10")
            MyBase.Columns.Add(Me._column_10)
            Me._column_5 = New Global.System.Data.DataColumn("-5", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._column_5.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_column_5")
            Me._column_5.ExtendedProperties.Add("Generator_UserColumnName", "-5")
            MyBase.Columns.Add(Me._column_5)
            Me.column0 = New Global.System.Data.DataColumn("0", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.column0.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column0")
            Me.column0.ExtendedProperties.Add("Generator_UserColumnName", "0")
            MyBase.Columns.Add(Me.column0)
            Me.column5 = New Global.System.Data.DataColumn("5", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.column5.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column5")
            Me.column5.ExtendedProperties.Add("Generator_UserColumnName", "5")
            MyBase.Columns.Add(Me.column5)
            Me.column10 = New Global.System.Data.DataColumn("10", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.column10.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column10")
            Me.column10.ExtendedProperties.Add("Generator_UserColumnName", "10")
            MyBase.Columns.Add(Me.column10)
            Me.column15 = New Global.System.Data.DataColumn("15", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.column15.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column15")
            Me.column15.ExtendedProperties.Add("Generator_UserColumnName", "15")
            MyBase.Columns.Add(Me.column15)
            Me.column20 = New Global.System.Data.DataColumn("20", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.column20.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column20")
            Me.column20.ExtendedProperties.Add("Generator_UserColumnName", "20")
            MyBase.Columns.Add(Me.column20)
            Me.column25 = New Global.System.Data.DataColumn("25", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.column25.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column25")
            Me.column25.ExtendedProperties.Add("Generator_UserColumnName", "25")
            MyBase.Columns.Add(Me.column25)
            Me.column30 = New Global.System.Data.DataColumn("30", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.column30.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column30")
            Me.column30.ExtendedProperties.Add("Generator_UserColumnName", "30")
            MyBase.Columns.Add(Me.column30)
            Me.column35 = New Global.System.Data.DataColumn("35", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.column35.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column35")
            Me.column35.ExtendedProperties.Add("Generator_UserColumnName", "35")
            MyBase.Columns.Add(Me.column35)
            Me.column40 = New Global.System.Data.DataColumn("40", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.column40.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column40")
            Me.column40.ExtendedProperties.Add("Generator_UserColumnName", "40")
            MyBase.Columns.Add(Me.column40)
            Me.column45 = New Global.System.Data.DataColumn("45", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.column45.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column45")
            Me.column45.ExtendedProperties.Add("Generator_UserColumnName", "45")
            MyBase.Columns.Add(Me.column45)
            Me.column50 = New Global.System.Data.DataColumn("50", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me.column50.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "column50")
            Me.column50.ExtendedProperties.Add("Generator_UserColumnName", "50")
            MyBase.Columns.Add(Me.column50)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function Newpaf95cRow() As paf95cRow
            Return CType(Me.NewRow,paf95cRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New paf95cRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(paf95cRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.paf95cRowChangedEvent) Is Nothing) Then
                RaiseEvent paf95cRowChanged(Me, New paf95cRowChangeEvent(CType(e.Row,paf95cRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.paf95cRowChangingEvent) Is Nothing) Then
                RaiseEvent paf95cRowChanging(Me, New paf95cRowChangeEvent(CType(e.Row,paf95cRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.paf95cRowDeletedEvent) Is Nothing) Then
                RaiseEvent paf95cRowDeleted(Me, New paf95cRowChangeEvent(CType(e.Row,paf95cRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.paf95cRowDeletingEvent) Is Nothing) Then
                RaiseEvent paf95cRowDeleting(Me, New paf95cRowChangeEvent(CType(e.Row,paf95cRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub Removepaf95cRow(ByVal row As paf95cRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As etxDataSet = New etxDataSet()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "paf95cDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class preferencesDataTable
        Inherits Global.System.Data.TypedTableBase(Of preferencesRow)
        
        Private columnpreference As Global.System.Data.DataColumn
        
        Private columnvalue As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "preferences"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property preferenceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpreference
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property valueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As preferencesRow
            Get
                Return CType(Me.Rows(index),preferencesRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event preferencesRowChanging As preferencesRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event preferencesRowChanged As preferencesRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event preferencesRowDeleting As preferencesRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event preferencesRowDeleted As preferencesRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddpreferencesRow(ByVal row As preferencesRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnpreference = MyBase.Columns("preference")
            Me.columnvalue = MyBase.Columns("value")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnpreference = New Global.System.Data.DataColumn("preference", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpreference)
            Me.columnvalue = New Global.System.Data.DataColumn("value", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalue)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New preferencesRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(preferencesRow)
        End Function
        
    End Class
    
    Partial Public Class paf5cRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
    
    Partial Public Class paf50cRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
    
    Partial Public Class paf95cRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
    
    Partial Public Class preferencesRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Class paf5cRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As paf5cRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New(ByVal row As paf5cRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Class paf50cRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As paf50cRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New(ByVal row As paf50cRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Class paf95cRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As paf95cRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New(ByVal row As paf95cRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Class preferencesRowChangeEvent
        Inherits Global.System.EventArgs
    End Class
    
End Class
