Option Strict Off
Option Explicit On

'''<summary>
'''代表強型別資料集。
'''</summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 System.Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.ComponentModel.ToolboxItem(true),  _
 System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 System.Xml.Serialization.XmlRootAttribute("ScadaDataSet"),  _
 System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class ScadaDataSet
    Inherits System.Data.DataSet
    
    Private tableRPTEvents As RPTEventsDataTable
    
    Private tableRPTAlarms As RPTAlarmsDataTable
    
    Private tableAllValueField As AllValueFieldDataTable
    
    Private _schemaSerializationMode As System.Data.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As System.Data.DataSet = New System.Data.DataSet()
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("RPTEvents")) Is Nothing) Then
                MyBase.Tables.Add(New RPTEventsDataTable(ds.Tables("RPTEvents")))
            End If
            If (Not (ds.Tables("RPTAlarms")) Is Nothing) Then
                MyBase.Tables.Add(New RPTAlarmsDataTable(ds.Tables("RPTAlarms")))
            End If
            If (Not (ds.Tables("AllValueField")) Is Nothing) Then
                MyBase.Tables.Add(New AllValueFieldDataTable(ds.Tables("AllValueField")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property RPTEvents() As RPTEventsDataTable
        Get
            Return Me.tableRPTEvents
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property RPTAlarms() As RPTAlarmsDataTable
        Get
            Return Me.tableRPTAlarms
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AllValueField() As AllValueFieldDataTable
        Get
            Return Me.tableAllValueField
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.BrowsableAttribute(true),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As ScadaDataSet = CType(MyBase.Clone,ScadaDataSet)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As System.Data.DataSet = New System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("RPTEvents")) Is Nothing) Then
                MyBase.Tables.Add(New RPTEventsDataTable(ds.Tables("RPTEvents")))
            End If
            If (Not (ds.Tables("RPTAlarms")) Is Nothing) Then
                MyBase.Tables.Add(New RPTAlarmsDataTable(ds.Tables("RPTAlarms")))
            End If
            If (Not (ds.Tables("AllValueField")) Is Nothing) Then
                MyBase.Tables.Add(New AllValueFieldDataTable(ds.Tables("AllValueField")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As System.Xml.Schema.XmlSchema
        Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream()
        Me.WriteXmlSchema(New System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return System.Xml.Schema.XmlSchema.Read(New System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableRPTEvents = CType(MyBase.Tables("RPTEvents"),RPTEventsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRPTEvents) Is Nothing) Then
                Me.tableRPTEvents.InitVars
            End If
        End If
        Me.tableRPTAlarms = CType(MyBase.Tables("RPTAlarms"),RPTAlarmsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRPTAlarms) Is Nothing) Then
                Me.tableRPTAlarms.InitVars
            End If
        End If
        Me.tableAllValueField = CType(MyBase.Tables("AllValueField"),AllValueFieldDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAllValueField) Is Nothing) Then
                Me.tableAllValueField.InitVars
            End If
        End If
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "ScadaDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/ScadaDataSet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableRPTEvents = New RPTEventsDataTable()
        MyBase.Tables.Add(Me.tableRPTEvents)
        Me.tableRPTAlarms = New RPTAlarmsDataTable()
        MyBase.Tables.Add(Me.tableRPTAlarms)
        Me.tableAllValueField = New AllValueFieldDataTable()
        MyBase.Tables.Add(Me.tableAllValueField)
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeRPTEvents() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeRPTAlarms() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeAllValueField() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
        Dim ds As ScadaDataSet = New ScadaDataSet()
        Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
        Dim any As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream()
            Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream()
            Try 
                Dim schema As System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,System.Xml.Schema.XmlSchema)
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
    
    Public Delegate Sub RPTEventsRowChangeEventHandler(ByVal sender As Object, ByVal e As RPTEventsRowChangeEvent)
    
    Public Delegate Sub RPTAlarmsRowChangeEventHandler(ByVal sender As Object, ByVal e As RPTAlarmsRowChangeEvent)
    
    Public Delegate Sub AllValueFieldRowChangeEventHandler(ByVal sender As Object, ByVal e As AllValueFieldRowChangeEvent)
    
    '''<summary>
    '''表示 RPTEvents 資料表中強型別資料列的集合。
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class RPTEventsDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable
        
        Private columnIndex As System.Data.DataColumn
        
        Private columnRecDate As System.Data.DataColumn
        
        Private columnMsg As System.Data.DataColumn
        
        Private columnState As System.Data.DataColumn
        
        Private columnLoginName As System.Data.DataColumn
        
        Private columnRemark As System.Data.DataColumn
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "RPTEvents"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As System.Data.DataTable)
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
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IndexColumn() As System.Data.DataColumn
            Get
                Return Me.columnIndex
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RecDateColumn() As System.Data.DataColumn
            Get
                Return Me.columnRecDate
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MsgColumn() As System.Data.DataColumn
            Get
                Return Me.columnMsg
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateColumn() As System.Data.DataColumn
            Get
                Return Me.columnState
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LoginNameColumn() As System.Data.DataColumn
            Get
                Return Me.columnLoginName
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RemarkColumn() As System.Data.DataColumn
            Get
                Return Me.columnRemark
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As RPTEventsRow
            Get
                Return CType(Me.Rows(index),RPTEventsRow)
            End Get
        End Property
        
        Public Event RPTEventsRowChanging As RPTEventsRowChangeEventHandler
        
        Public Event RPTEventsRowChanged As RPTEventsRowChangeEventHandler
        
        Public Event RPTEventsRowDeleting As RPTEventsRowChangeEventHandler
        
        Public Event RPTEventsRowDeleted As RPTEventsRowChangeEventHandler
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddRPTEventsRow(ByVal row As RPTEventsRow)
            Me.Rows.Add(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddRPTEventsRow(ByVal RecDate As Date, ByVal Msg As String, ByVal State As String, ByVal LoginName As String, ByVal Remark As String) As RPTEventsRow
            Dim rowRPTEventsRow As RPTEventsRow = CType(Me.NewRow,RPTEventsRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, RecDate, Msg, State, LoginName, Remark}
            rowRPTEventsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowRPTEventsRow)
            Return rowRPTEventsRow
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByIndex(ByVal Index As Long) As RPTEventsRow
            Return CType(Me.Rows.Find(New Object() {Index}),RPTEventsRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As RPTEventsDataTable = CType(MyBase.Clone,RPTEventsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New RPTEventsDataTable()
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnIndex = MyBase.Columns("Index")
            Me.columnRecDate = MyBase.Columns("RecDate")
            Me.columnMsg = MyBase.Columns("Msg")
            Me.columnState = MyBase.Columns("State")
            Me.columnLoginName = MyBase.Columns("LoginName")
            Me.columnRemark = MyBase.Columns("Remark")
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnIndex = New System.Data.DataColumn("Index", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndex)
            Me.columnRecDate = New System.Data.DataColumn("RecDate", GetType(Date), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecDate)
            Me.columnMsg = New System.Data.DataColumn("Msg", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMsg)
            Me.columnState = New System.Data.DataColumn("State", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnState)
            Me.columnLoginName = New System.Data.DataColumn("LoginName", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoginName)
            Me.columnRemark = New System.Data.DataColumn("Remark", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemark)
            Me.Constraints.Add(New System.Data.UniqueConstraint("Constraint1", New System.Data.DataColumn() {Me.columnIndex}, true))
            Me.columnIndex.AutoIncrement = true
            Me.columnIndex.AutoIncrementSeed = -1
            Me.columnIndex.AutoIncrementStep = -1
            Me.columnIndex.AllowDBNull = false
            Me.columnIndex.ReadOnly = true
            Me.columnIndex.Unique = true
            Me.columnRecDate.AllowDBNull = false
            Me.columnMsg.MaxLength = 50
            Me.columnState.MaxLength = 50
            Me.columnLoginName.MaxLength = 50
            Me.columnRemark.MaxLength = 200
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewRPTEventsRow() As RPTEventsRow
            Return CType(Me.NewRow,RPTEventsRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New RPTEventsRow(builder)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(RPTEventsRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent RPTEventsRowChanged(Me, New RPTEventsRowChangeEvent(CType(e.Row,RPTEventsRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent RPTEventsRowChanging(Me, New RPTEventsRowChangeEvent(CType(e.Row,RPTEventsRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent RPTEventsRowDeleted(Me, New RPTEventsRowChangeEvent(CType(e.Row,RPTEventsRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent RPTEventsRowDeleting(Me, New RPTEventsRowChangeEvent(CType(e.Row,RPTEventsRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveRPTEventsRow(ByVal row As RPTEventsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
            Dim ds As ScadaDataSet = New ScadaDataSet()
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "RPTEventsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Try 
                    Dim schema As System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,System.Xml.Schema.XmlSchema)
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
    '''表示 RPTAlarms 資料表中強型別資料列的集合。
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class RPTAlarmsDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable
        
        Private columnIndex As System.Data.DataColumn
        
        Private columnID As System.Data.DataColumn
        
        Private columnRecDate As System.Data.DataColumn
        
        Private columnReTime As System.Data.DataColumn
        
        Private columnDescription As System.Data.DataColumn
        
        Private columnAlarmValue As System.Data.DataColumn
        
        Private columnAckUser As System.Data.DataColumn
        
        Private columnAckTime As System.Data.DataColumn
        
        Private columnRemark As System.Data.DataColumn
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "RPTAlarms"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As System.Data.DataTable)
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
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IndexColumn() As System.Data.DataColumn
            Get
                Return Me.columnIndex
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDColumn() As System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RecDateColumn() As System.Data.DataColumn
            Get
                Return Me.columnRecDate
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ReTimeColumn() As System.Data.DataColumn
            Get
                Return Me.columnReTime
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescriptionColumn() As System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AlarmValueColumn() As System.Data.DataColumn
            Get
                Return Me.columnAlarmValue
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AckUserColumn() As System.Data.DataColumn
            Get
                Return Me.columnAckUser
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AckTimeColumn() As System.Data.DataColumn
            Get
                Return Me.columnAckTime
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RemarkColumn() As System.Data.DataColumn
            Get
                Return Me.columnRemark
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As RPTAlarmsRow
            Get
                Return CType(Me.Rows(index),RPTAlarmsRow)
            End Get
        End Property
        
        Public Event RPTAlarmsRowChanging As RPTAlarmsRowChangeEventHandler
        
        Public Event RPTAlarmsRowChanged As RPTAlarmsRowChangeEventHandler
        
        Public Event RPTAlarmsRowDeleting As RPTAlarmsRowChangeEventHandler
        
        Public Event RPTAlarmsRowDeleted As RPTAlarmsRowChangeEventHandler
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddRPTAlarmsRow(ByVal row As RPTAlarmsRow)
            Me.Rows.Add(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddRPTAlarmsRow(ByVal ID As Short, ByVal RecDate As Date, ByVal ReTime As Date, ByVal Description As String, ByVal AlarmValue As String, ByVal AckUser As String, ByVal AckTime As String, ByVal Remark As String) As RPTAlarmsRow
            Dim rowRPTAlarmsRow As RPTAlarmsRow = CType(Me.NewRow,RPTAlarmsRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, ID, RecDate, ReTime, Description, AlarmValue, AckUser, AckTime, Remark}
            rowRPTAlarmsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowRPTAlarmsRow)
            Return rowRPTAlarmsRow
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByIndex(ByVal Index As Long) As RPTAlarmsRow
            Return CType(Me.Rows.Find(New Object() {Index}),RPTAlarmsRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As RPTAlarmsDataTable = CType(MyBase.Clone,RPTAlarmsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New RPTAlarmsDataTable()
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnIndex = MyBase.Columns("Index")
            Me.columnID = MyBase.Columns("ID")
            Me.columnRecDate = MyBase.Columns("RecDate")
            Me.columnReTime = MyBase.Columns("ReTime")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnAlarmValue = MyBase.Columns("AlarmValue")
            Me.columnAckUser = MyBase.Columns("AckUser")
            Me.columnAckTime = MyBase.Columns("AckTime")
            Me.columnRemark = MyBase.Columns("Remark")
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnIndex = New System.Data.DataColumn("Index", GetType(Long), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndex)
            Me.columnID = New System.Data.DataColumn("ID", GetType(Short), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnRecDate = New System.Data.DataColumn("RecDate", GetType(Date), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecDate)
            Me.columnReTime = New System.Data.DataColumn("ReTime", GetType(Date), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReTime)
            Me.columnDescription = New System.Data.DataColumn("Description", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnAlarmValue = New System.Data.DataColumn("AlarmValue", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAlarmValue)
            Me.columnAckUser = New System.Data.DataColumn("AckUser", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAckUser)
            Me.columnAckTime = New System.Data.DataColumn("AckTime", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAckTime)
            Me.columnRemark = New System.Data.DataColumn("Remark", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemark)
            Me.Constraints.Add(New System.Data.UniqueConstraint("Constraint1", New System.Data.DataColumn() {Me.columnIndex}, true))
            Me.columnIndex.AutoIncrement = true
            Me.columnIndex.AutoIncrementSeed = -1
            Me.columnIndex.AutoIncrementStep = -1
            Me.columnIndex.AllowDBNull = false
            Me.columnIndex.ReadOnly = true
            Me.columnIndex.Unique = true
            Me.columnID.AllowDBNull = false
            Me.columnRecDate.AllowDBNull = false
            Me.columnReTime.AllowDBNull = false
            Me.columnDescription.AllowDBNull = false
            Me.columnDescription.MaxLength = 50
            Me.columnAlarmValue.MaxLength = 200
            Me.columnAckUser.MaxLength = 20
            Me.columnAckTime.MaxLength = 30
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewRPTAlarmsRow() As RPTAlarmsRow
            Return CType(Me.NewRow,RPTAlarmsRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New RPTAlarmsRow(builder)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(RPTAlarmsRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent RPTAlarmsRowChanged(Me, New RPTAlarmsRowChangeEvent(CType(e.Row,RPTAlarmsRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent RPTAlarmsRowChanging(Me, New RPTAlarmsRowChangeEvent(CType(e.Row,RPTAlarmsRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent RPTAlarmsRowDeleted(Me, New RPTAlarmsRowChangeEvent(CType(e.Row,RPTAlarmsRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent RPTAlarmsRowDeleting(Me, New RPTAlarmsRowChangeEvent(CType(e.Row,RPTAlarmsRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveRPTAlarmsRow(ByVal row As RPTAlarmsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
            Dim ds As ScadaDataSet = New ScadaDataSet()
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "RPTAlarmsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Try 
                    Dim schema As System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,System.Xml.Schema.XmlSchema)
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
    '''表示 AllValueField 資料表中強型別資料列的集合。
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class AllValueFieldDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable
        
        Private column時間 As System.Data.DataColumn
        
        Private columnValue1 As System.Data.DataColumn
        
        Private columnValue2 As System.Data.DataColumn
        
        Private columnValue3 As System.Data.DataColumn
        
        Private columnValue4 As System.Data.DataColumn
        
        Private columnValue5 As System.Data.DataColumn
        
        Private columnValue6 As System.Data.DataColumn
        
        Private columnValue7 As System.Data.DataColumn
        
        Private columnValue8 As System.Data.DataColumn
        
        Private columnValue9 As System.Data.DataColumn
        
        Private columnValue10 As System.Data.DataColumn
        
        Private columnValue11 As System.Data.DataColumn
        
        Private columnValue12 As System.Data.DataColumn
        
        Private columnValue13 As System.Data.DataColumn
        
        Private columnValue14 As System.Data.DataColumn
        
        Private columnValue15 As System.Data.DataColumn
        
        Private columnValue16 As System.Data.DataColumn
        
        Private columnValue17 As System.Data.DataColumn
        
        Private columnValue18 As System.Data.DataColumn
        
        Private columnValue19 As System.Data.DataColumn
        
        Private columnValue20 As System.Data.DataColumn
        
        Private columnValue21 As System.Data.DataColumn
        
        Private columnValue22 As System.Data.DataColumn
        
        Private columnValue23 As System.Data.DataColumn
        
        Private columnValue24 As System.Data.DataColumn
        
        Private columnValue25 As System.Data.DataColumn
        
        Private columnValue26 As System.Data.DataColumn
        
        Private columnValue27 As System.Data.DataColumn
        
        Private columnValue28 As System.Data.DataColumn
        
        Private columnValue29 As System.Data.DataColumn
        
        Private columnValue30 As System.Data.DataColumn
        
        Private columnValue31 As System.Data.DataColumn
        
        Private columnValue32 As System.Data.DataColumn
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "AllValueField"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As System.Data.DataTable)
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
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property 時間Column() As System.Data.DataColumn
            Get
                Return Me.column時間
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Value1Column() As System.Data.DataColumn
            Get
                Return Me.columnValue1
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Value2Column() As System.Data.DataColumn
            Get
                Return Me.columnValue2
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Value3Column() As System.Data.DataColumn
            Get
                Return Me.columnValue3
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Value4Column() As System.Data.DataColumn
            Get
                Return Me.columnValue4
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Value5Column() As System.Data.DataColumn
            Get
                Return Me.columnValue5
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Value6Column() As System.Data.DataColumn
            Get
                Return Me.columnValue6
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Value7Column() As System.Data.DataColumn
            Get
                Return Me.columnValue7
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Value8Column() As System.Data.DataColumn
            Get
                Return Me.columnValue8
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Value9Column() As System.Data.DataColumn
            Get
                Return Me.columnValue9
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Value10Column() As System.Data.DataColumn
            Get
                Return Me.columnValue10
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Value11Column() As System.Data.DataColumn
            Get
                Return Me.columnValue11
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Value12Column() As System.Data.DataColumn
            Get
                Return Me.columnValue12
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Value13Column() As System.Data.DataColumn
            Get
                Return Me.columnValue13
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Value14Column() As System.Data.DataColumn
            Get
                Return Me.columnValue14
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Value15Column() As System.Data.DataColumn
            Get
                Return Me.columnValue15
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Value16Column() As System.Data.DataColumn
            Get
                Return Me.columnValue16
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Value17Column() As System.Data.DataColumn
            Get
                Return Me.columnValue17
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Value18Column() As System.Data.DataColumn
            Get
                Return Me.columnValue18
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Value19Column() As System.Data.DataColumn
            Get
                Return Me.columnValue19
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Value20Column() As System.Data.DataColumn
            Get
                Return Me.columnValue20
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Value21Column() As System.Data.DataColumn
            Get
                Return Me.columnValue21
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Value22Column() As System.Data.DataColumn
            Get
                Return Me.columnValue22
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Value23Column() As System.Data.DataColumn
            Get
                Return Me.columnValue23
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Value24Column() As System.Data.DataColumn
            Get
                Return Me.columnValue24
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Value25Column() As System.Data.DataColumn
            Get
                Return Me.columnValue25
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Value26Column() As System.Data.DataColumn
            Get
                Return Me.columnValue26
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Value27Column() As System.Data.DataColumn
            Get
                Return Me.columnValue27
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Value28Column() As System.Data.DataColumn
            Get
                Return Me.columnValue28
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Value29Column() As System.Data.DataColumn
            Get
                Return Me.columnValue29
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Value30Column() As System.Data.DataColumn
            Get
                Return Me.columnValue30
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Value31Column() As System.Data.DataColumn
            Get
                Return Me.columnValue31
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Value32Column() As System.Data.DataColumn
            Get
                Return Me.columnValue32
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As AllValueFieldRow
            Get
                Return CType(Me.Rows(index),AllValueFieldRow)
            End Get
        End Property
        
        Public Event AllValueFieldRowChanging As AllValueFieldRowChangeEventHandler
        
        Public Event AllValueFieldRowChanged As AllValueFieldRowChangeEventHandler
        
        Public Event AllValueFieldRowDeleting As AllValueFieldRowChangeEventHandler
        
        Public Event AllValueFieldRowDeleted As AllValueFieldRowChangeEventHandler
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddAllValueFieldRow(ByVal row As AllValueFieldRow)
            Me.Rows.Add(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddAllValueFieldRow(ByVal 時間 As String, ByVal Value1 As String, ByVal Value2 As String, ByVal Value3 As String, ByVal Value4 As String, ByVal Value5 As String, ByVal Value6 As String, ByVal Value7 As String, ByVal Value8 As String, ByVal Value9 As String, ByVal Value10 As String, ByVal Value11 As String, ByVal Value12 As String, ByVal Value13 As String, ByVal Value14 As String, ByVal Value15 As String, ByVal Value16 As String, ByVal Value17 As String, ByVal Value18 As String, ByVal Value19 As String, ByVal Value20 As String, ByVal Value21 As String, ByVal Value22 As String, ByVal Value23 As String, ByVal Value24 As String, ByVal Value25 As String, ByVal Value26 As String, ByVal Value27 As String, ByVal Value28 As String, ByVal Value29 As String, ByVal Value30 As String, ByVal Value31 As String, ByVal Value32 As String) As AllValueFieldRow
            Dim rowAllValueFieldRow As AllValueFieldRow = CType(Me.NewRow,AllValueFieldRow)
            Dim columnValuesArray() As Object = New Object() {時間, Value1, Value2, Value3, Value4, Value5, Value6, Value7, Value8, Value9, Value10, Value11, Value12, Value13, Value14, Value15, Value16, Value17, Value18, Value19, Value20, Value21, Value22, Value23, Value24, Value25, Value26, Value27, Value28, Value29, Value30, Value31, Value32}
            rowAllValueFieldRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowAllValueFieldRow)
            Return rowAllValueFieldRow
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As AllValueFieldDataTable = CType(MyBase.Clone,AllValueFieldDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New AllValueFieldDataTable()
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.column時間 = MyBase.Columns("時間")
            Me.columnValue1 = MyBase.Columns("Value1")
            Me.columnValue2 = MyBase.Columns("Value2")
            Me.columnValue3 = MyBase.Columns("Value3")
            Me.columnValue4 = MyBase.Columns("Value4")
            Me.columnValue5 = MyBase.Columns("Value5")
            Me.columnValue6 = MyBase.Columns("Value6")
            Me.columnValue7 = MyBase.Columns("Value7")
            Me.columnValue8 = MyBase.Columns("Value8")
            Me.columnValue9 = MyBase.Columns("Value9")
            Me.columnValue10 = MyBase.Columns("Value10")
            Me.columnValue11 = MyBase.Columns("Value11")
            Me.columnValue12 = MyBase.Columns("Value12")
            Me.columnValue13 = MyBase.Columns("Value13")
            Me.columnValue14 = MyBase.Columns("Value14")
            Me.columnValue15 = MyBase.Columns("Value15")
            Me.columnValue16 = MyBase.Columns("Value16")
            Me.columnValue17 = MyBase.Columns("Value17")
            Me.columnValue18 = MyBase.Columns("Value18")
            Me.columnValue19 = MyBase.Columns("Value19")
            Me.columnValue20 = MyBase.Columns("Value20")
            Me.columnValue21 = MyBase.Columns("Value21")
            Me.columnValue22 = MyBase.Columns("Value22")
            Me.columnValue23 = MyBase.Columns("Value23")
            Me.columnValue24 = MyBase.Columns("Value24")
            Me.columnValue25 = MyBase.Columns("Value25")
            Me.columnValue26 = MyBase.Columns("Value26")
            Me.columnValue27 = MyBase.Columns("Value27")
            Me.columnValue28 = MyBase.Columns("Value28")
            Me.columnValue29 = MyBase.Columns("Value29")
            Me.columnValue30 = MyBase.Columns("Value30")
            Me.columnValue31 = MyBase.Columns("Value31")
            Me.columnValue32 = MyBase.Columns("Value32")
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.column時間 = New System.Data.DataColumn("時間", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column時間)
            Me.columnValue1 = New System.Data.DataColumn("Value1", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue1)
            Me.columnValue2 = New System.Data.DataColumn("Value2", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue2)
            Me.columnValue3 = New System.Data.DataColumn("Value3", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue3)
            Me.columnValue4 = New System.Data.DataColumn("Value4", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue4)
            Me.columnValue5 = New System.Data.DataColumn("Value5", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue5)
            Me.columnValue6 = New System.Data.DataColumn("Value6", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue6)
            Me.columnValue7 = New System.Data.DataColumn("Value7", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue7)
            Me.columnValue8 = New System.Data.DataColumn("Value8", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue8)
            Me.columnValue9 = New System.Data.DataColumn("Value9", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue9)
            Me.columnValue10 = New System.Data.DataColumn("Value10", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue10)
            Me.columnValue11 = New System.Data.DataColumn("Value11", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue11)
            Me.columnValue12 = New System.Data.DataColumn("Value12", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue12)
            Me.columnValue13 = New System.Data.DataColumn("Value13", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue13)
            Me.columnValue14 = New System.Data.DataColumn("Value14", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue14)
            Me.columnValue15 = New System.Data.DataColumn("Value15", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue15)
            Me.columnValue16 = New System.Data.DataColumn("Value16", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue16)
            Me.columnValue17 = New System.Data.DataColumn("Value17", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue17)
            Me.columnValue18 = New System.Data.DataColumn("Value18", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue18)
            Me.columnValue19 = New System.Data.DataColumn("Value19", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue19)
            Me.columnValue20 = New System.Data.DataColumn("Value20", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue20)
            Me.columnValue21 = New System.Data.DataColumn("Value21", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue21)
            Me.columnValue22 = New System.Data.DataColumn("Value22", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue22)
            Me.columnValue23 = New System.Data.DataColumn("Value23", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue23)
            Me.columnValue24 = New System.Data.DataColumn("Value24", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue24)
            Me.columnValue25 = New System.Data.DataColumn("Value25", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue25)
            Me.columnValue26 = New System.Data.DataColumn("Value26", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue26)
            Me.columnValue27 = New System.Data.DataColumn("Value27", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue27)
            Me.columnValue28 = New System.Data.DataColumn("Value28", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue28)
            Me.columnValue29 = New System.Data.DataColumn("Value29", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue29)
            Me.columnValue30 = New System.Data.DataColumn("Value30", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue30)
            Me.columnValue31 = New System.Data.DataColumn("Value31", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue31)
            Me.columnValue32 = New System.Data.DataColumn("Value32", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue32)
            Me.columnValue1.Caption = "v1"
            Me.columnValue2.Caption = "v1"
            Me.columnValue4.Caption = "Value3"
            Me.columnValue5.Caption = "Value3"
            Me.columnValue6.Caption = "Value3"
            Me.columnValue7.Caption = "Value3"
            Me.columnValue8.Caption = "v1"
            Me.columnValue9.Caption = "v1"
            Me.columnValue10.Caption = "Value3"
            Me.columnValue11.Caption = "Value3"
            Me.columnValue12.Caption = "Value3"
            Me.columnValue13.Caption = "Value3"
            Me.columnValue14.Caption = "Value3"
            Me.columnValue15.Caption = "Value3"
            Me.columnValue16.Caption = "v1"
            Me.columnValue17.Caption = "v1"
            Me.columnValue18.Caption = "Value3"
            Me.columnValue19.Caption = "Value3"
            Me.columnValue20.Caption = "Value3"
            Me.columnValue21.Caption = "Value3"
            Me.columnValue22.Caption = "Value3"
            Me.columnValue23.Caption = "v1"
            Me.columnValue24.Caption = "v1"
            Me.columnValue25.Caption = "Value3"
            Me.columnValue26.Caption = "Value3"
            Me.columnValue27.Caption = "Value3"
            Me.columnValue28.Caption = "Value3"
            Me.columnValue29.Caption = "Value3"
            Me.columnValue30.Caption = "Value3"
            Me.columnValue31.Caption = "Value3"
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewAllValueFieldRow() As AllValueFieldRow
            Return CType(Me.NewRow,AllValueFieldRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New AllValueFieldRow(builder)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(AllValueFieldRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent AllValueFieldRowChanged(Me, New AllValueFieldRowChangeEvent(CType(e.Row,AllValueFieldRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent AllValueFieldRowChanging(Me, New AllValueFieldRowChangeEvent(CType(e.Row,AllValueFieldRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent AllValueFieldRowDeleted(Me, New AllValueFieldRowChangeEvent(CType(e.Row,AllValueFieldRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent AllValueFieldRowDeleting(Me, New AllValueFieldRowChangeEvent(CType(e.Row,AllValueFieldRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveAllValueFieldRow(ByVal row As AllValueFieldRow)
            Me.Rows.Remove(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
            Dim ds As ScadaDataSet = New ScadaDataSet()
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "AllValueFieldDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Try 
                    Dim schema As System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,System.Xml.Schema.XmlSchema)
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
    '''表示 RPTEvents 資料表中的強型別資料列。
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class RPTEventsRow
        Inherits System.Data.DataRow
        
        Private tableRPTEvents As RPTEventsDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRPTEvents = CType(Me.Table,RPTEventsDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Index() As Long
            Get
                Return CType(Me(Me.tableRPTEvents.IndexColumn),Long)
            End Get
            Set
                Me(Me.tableRPTEvents.IndexColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RecDate() As Date
            Get
                Return CType(Me(Me.tableRPTEvents.RecDateColumn),Date)
            End Get
            Set
                Me(Me.tableRPTEvents.RecDateColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Msg() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPTEvents.MsgColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'RPTEvents' 中資料行 'Msg' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableRPTEvents.MsgColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property State() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPTEvents.StateColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'RPTEvents' 中資料行 'State' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableRPTEvents.StateColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LoginName() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPTEvents.LoginNameColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'RPTEvents' 中資料行 'LoginName' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableRPTEvents.LoginNameColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Remark() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPTEvents.RemarkColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'RPTEvents' 中資料行 'Remark' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableRPTEvents.RemarkColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMsgNull() As Boolean
            Return Me.IsNull(Me.tableRPTEvents.MsgColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMsgNull()
            Me(Me.tableRPTEvents.MsgColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStateNull() As Boolean
            Return Me.IsNull(Me.tableRPTEvents.StateColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStateNull()
            Me(Me.tableRPTEvents.StateColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLoginNameNull() As Boolean
            Return Me.IsNull(Me.tableRPTEvents.LoginNameColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLoginNameNull()
            Me(Me.tableRPTEvents.LoginNameColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRemarkNull() As Boolean
            Return Me.IsNull(Me.tableRPTEvents.RemarkColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRemarkNull()
            Me(Me.tableRPTEvents.RemarkColumn) = System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''表示 RPTAlarms 資料表中的強型別資料列。
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class RPTAlarmsRow
        Inherits System.Data.DataRow
        
        Private tableRPTAlarms As RPTAlarmsDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRPTAlarms = CType(Me.Table,RPTAlarmsDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Index() As Long
            Get
                Return CType(Me(Me.tableRPTAlarms.IndexColumn),Long)
            End Get
            Set
                Me(Me.tableRPTAlarms.IndexColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Short
            Get
                Return CType(Me(Me.tableRPTAlarms.IDColumn),Short)
            End Get
            Set
                Me(Me.tableRPTAlarms.IDColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RecDate() As Date
            Get
                Return CType(Me(Me.tableRPTAlarms.RecDateColumn),Date)
            End Get
            Set
                Me(Me.tableRPTAlarms.RecDateColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReTime() As Date
            Get
                Return CType(Me(Me.tableRPTAlarms.ReTimeColumn),Date)
            End Get
            Set
                Me(Me.tableRPTAlarms.ReTimeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Return CType(Me(Me.tableRPTAlarms.DescriptionColumn),String)
            End Get
            Set
                Me(Me.tableRPTAlarms.DescriptionColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AlarmValue() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPTAlarms.AlarmValueColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'RPTAlarms' 中資料行 'AlarmValue' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableRPTAlarms.AlarmValueColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AckUser() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPTAlarms.AckUserColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'RPTAlarms' 中資料行 'AckUser' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableRPTAlarms.AckUserColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AckTime() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPTAlarms.AckTimeColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'RPTAlarms' 中資料行 'AckTime' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableRPTAlarms.AckTimeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Remark() As String
            Get
                Try 
                    Return CType(Me(Me.tableRPTAlarms.RemarkColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'RPTAlarms' 中資料行 'Remark' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableRPTAlarms.RemarkColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAlarmValueNull() As Boolean
            Return Me.IsNull(Me.tableRPTAlarms.AlarmValueColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAlarmValueNull()
            Me(Me.tableRPTAlarms.AlarmValueColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAckUserNull() As Boolean
            Return Me.IsNull(Me.tableRPTAlarms.AckUserColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAckUserNull()
            Me(Me.tableRPTAlarms.AckUserColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAckTimeNull() As Boolean
            Return Me.IsNull(Me.tableRPTAlarms.AckTimeColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAckTimeNull()
            Me(Me.tableRPTAlarms.AckTimeColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRemarkNull() As Boolean
            Return Me.IsNull(Me.tableRPTAlarms.RemarkColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRemarkNull()
            Me(Me.tableRPTAlarms.RemarkColumn) = System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''表示 AllValueField 資料表中的強型別資料列。
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class AllValueFieldRow
        Inherits System.Data.DataRow
        
        Private tableAllValueField As AllValueFieldDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAllValueField = CType(Me.Table,AllValueFieldDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property 時間() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllValueField.時間Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'AllValueField' 中資料行 '時間' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableAllValueField.時間Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Value1() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllValueField.Value1Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'AllValueField' 中資料行 'Value1' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableAllValueField.Value1Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Value2() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllValueField.Value2Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'AllValueField' 中資料行 'Value2' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableAllValueField.Value2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Value3() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllValueField.Value3Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'AllValueField' 中資料行 'Value3' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableAllValueField.Value3Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Value4() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllValueField.Value4Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'AllValueField' 中資料行 'Value4' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableAllValueField.Value4Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Value5() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllValueField.Value5Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'AllValueField' 中資料行 'Value5' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableAllValueField.Value5Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Value6() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllValueField.Value6Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'AllValueField' 中資料行 'Value6' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableAllValueField.Value6Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Value7() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllValueField.Value7Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'AllValueField' 中資料行 'Value7' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableAllValueField.Value7Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Value8() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllValueField.Value8Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'AllValueField' 中資料行 'Value8' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableAllValueField.Value8Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Value9() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllValueField.Value9Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'AllValueField' 中資料行 'Value9' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableAllValueField.Value9Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Value10() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllValueField.Value10Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'AllValueField' 中資料行 'Value10' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableAllValueField.Value10Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Value11() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllValueField.Value11Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'AllValueField' 中資料行 'Value11' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableAllValueField.Value11Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Value12() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllValueField.Value12Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'AllValueField' 中資料行 'Value12' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableAllValueField.Value12Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Value13() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllValueField.Value13Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'AllValueField' 中資料行 'Value13' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableAllValueField.Value13Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Value14() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllValueField.Value14Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'AllValueField' 中資料行 'Value14' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableAllValueField.Value14Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Value15() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllValueField.Value15Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'AllValueField' 中資料行 'Value15' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableAllValueField.Value15Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Value16() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllValueField.Value16Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'AllValueField' 中資料行 'Value16' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableAllValueField.Value16Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Value17() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllValueField.Value17Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'AllValueField' 中資料行 'Value17' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableAllValueField.Value17Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Value18() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllValueField.Value18Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'AllValueField' 中資料行 'Value18' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableAllValueField.Value18Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Value19() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllValueField.Value19Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'AllValueField' 中資料行 'Value19' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableAllValueField.Value19Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Value20() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllValueField.Value20Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'AllValueField' 中資料行 'Value20' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableAllValueField.Value20Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Value21() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllValueField.Value21Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'AllValueField' 中資料行 'Value21' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableAllValueField.Value21Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Value22() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllValueField.Value22Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'AllValueField' 中資料行 'Value22' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableAllValueField.Value22Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Value23() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllValueField.Value23Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'AllValueField' 中資料行 'Value23' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableAllValueField.Value23Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Value24() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllValueField.Value24Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'AllValueField' 中資料行 'Value24' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableAllValueField.Value24Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Value25() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllValueField.Value25Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'AllValueField' 中資料行 'Value25' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableAllValueField.Value25Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Value26() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllValueField.Value26Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'AllValueField' 中資料行 'Value26' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableAllValueField.Value26Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Value27() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllValueField.Value27Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'AllValueField' 中資料行 'Value27' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableAllValueField.Value27Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Value28() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllValueField.Value28Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'AllValueField' 中資料行 'Value28' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableAllValueField.Value28Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Value29() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllValueField.Value29Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'AllValueField' 中資料行 'Value29' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableAllValueField.Value29Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Value30() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllValueField.Value30Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'AllValueField' 中資料行 'Value30' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableAllValueField.Value30Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Value31() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllValueField.Value31Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'AllValueField' 中資料行 'Value31' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableAllValueField.Value31Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Value32() As String
            Get
                Try 
                    Return CType(Me(Me.tableAllValueField.Value32Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("資料表 'AllValueField' 中資料行 'Value32' 的值是 DBNull。", e)
                End Try
            End Get
            Set
                Me(Me.tableAllValueField.Value32Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is時間Null() As Boolean
            Return Me.IsNull(Me.tableAllValueField.時間Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set時間Null()
            Me(Me.tableAllValueField.時間Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValue1Null() As Boolean
            Return Me.IsNull(Me.tableAllValueField.Value1Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValue1Null()
            Me(Me.tableAllValueField.Value1Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValue2Null() As Boolean
            Return Me.IsNull(Me.tableAllValueField.Value2Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValue2Null()
            Me(Me.tableAllValueField.Value2Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValue3Null() As Boolean
            Return Me.IsNull(Me.tableAllValueField.Value3Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValue3Null()
            Me(Me.tableAllValueField.Value3Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValue4Null() As Boolean
            Return Me.IsNull(Me.tableAllValueField.Value4Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValue4Null()
            Me(Me.tableAllValueField.Value4Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValue5Null() As Boolean
            Return Me.IsNull(Me.tableAllValueField.Value5Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValue5Null()
            Me(Me.tableAllValueField.Value5Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValue6Null() As Boolean
            Return Me.IsNull(Me.tableAllValueField.Value6Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValue6Null()
            Me(Me.tableAllValueField.Value6Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValue7Null() As Boolean
            Return Me.IsNull(Me.tableAllValueField.Value7Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValue7Null()
            Me(Me.tableAllValueField.Value7Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValue8Null() As Boolean
            Return Me.IsNull(Me.tableAllValueField.Value8Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValue8Null()
            Me(Me.tableAllValueField.Value8Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValue9Null() As Boolean
            Return Me.IsNull(Me.tableAllValueField.Value9Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValue9Null()
            Me(Me.tableAllValueField.Value9Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValue10Null() As Boolean
            Return Me.IsNull(Me.tableAllValueField.Value10Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValue10Null()
            Me(Me.tableAllValueField.Value10Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValue11Null() As Boolean
            Return Me.IsNull(Me.tableAllValueField.Value11Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValue11Null()
            Me(Me.tableAllValueField.Value11Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValue12Null() As Boolean
            Return Me.IsNull(Me.tableAllValueField.Value12Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValue12Null()
            Me(Me.tableAllValueField.Value12Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValue13Null() As Boolean
            Return Me.IsNull(Me.tableAllValueField.Value13Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValue13Null()
            Me(Me.tableAllValueField.Value13Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValue14Null() As Boolean
            Return Me.IsNull(Me.tableAllValueField.Value14Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValue14Null()
            Me(Me.tableAllValueField.Value14Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValue15Null() As Boolean
            Return Me.IsNull(Me.tableAllValueField.Value15Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValue15Null()
            Me(Me.tableAllValueField.Value15Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValue16Null() As Boolean
            Return Me.IsNull(Me.tableAllValueField.Value16Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValue16Null()
            Me(Me.tableAllValueField.Value16Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValue17Null() As Boolean
            Return Me.IsNull(Me.tableAllValueField.Value17Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValue17Null()
            Me(Me.tableAllValueField.Value17Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValue18Null() As Boolean
            Return Me.IsNull(Me.tableAllValueField.Value18Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValue18Null()
            Me(Me.tableAllValueField.Value18Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValue19Null() As Boolean
            Return Me.IsNull(Me.tableAllValueField.Value19Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValue19Null()
            Me(Me.tableAllValueField.Value19Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValue20Null() As Boolean
            Return Me.IsNull(Me.tableAllValueField.Value20Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValue20Null()
            Me(Me.tableAllValueField.Value20Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValue21Null() As Boolean
            Return Me.IsNull(Me.tableAllValueField.Value21Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValue21Null()
            Me(Me.tableAllValueField.Value21Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValue22Null() As Boolean
            Return Me.IsNull(Me.tableAllValueField.Value22Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValue22Null()
            Me(Me.tableAllValueField.Value22Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValue23Null() As Boolean
            Return Me.IsNull(Me.tableAllValueField.Value23Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValue23Null()
            Me(Me.tableAllValueField.Value23Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValue24Null() As Boolean
            Return Me.IsNull(Me.tableAllValueField.Value24Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValue24Null()
            Me(Me.tableAllValueField.Value24Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValue25Null() As Boolean
            Return Me.IsNull(Me.tableAllValueField.Value25Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValue25Null()
            Me(Me.tableAllValueField.Value25Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValue26Null() As Boolean
            Return Me.IsNull(Me.tableAllValueField.Value26Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValue26Null()
            Me(Me.tableAllValueField.Value26Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValue27Null() As Boolean
            Return Me.IsNull(Me.tableAllValueField.Value27Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValue27Null()
            Me(Me.tableAllValueField.Value27Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValue28Null() As Boolean
            Return Me.IsNull(Me.tableAllValueField.Value28Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValue28Null()
            Me(Me.tableAllValueField.Value28Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValue29Null() As Boolean
            Return Me.IsNull(Me.tableAllValueField.Value29Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValue29Null()
            Me(Me.tableAllValueField.Value29Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValue30Null() As Boolean
            Return Me.IsNull(Me.tableAllValueField.Value30Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValue30Null()
            Me(Me.tableAllValueField.Value30Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValue31Null() As Boolean
            Return Me.IsNull(Me.tableAllValueField.Value31Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValue31Null()
            Me(Me.tableAllValueField.Value31Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValue32Null() As Boolean
            Return Me.IsNull(Me.tableAllValueField.Value32Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValue32Null()
            Me(Me.tableAllValueField.Value32Column) = System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''RPTEvents 資料列變更事件。
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class RPTEventsRowChangeEvent
        Inherits System.EventArgs
        
        Private eventRow As RPTEventsRow
        
        Private eventAction As System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As RPTEventsRow, ByVal action As System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As RPTEventsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''RPTAlarms 資料列變更事件。
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class RPTAlarmsRowChangeEvent
        Inherits System.EventArgs
        
        Private eventRow As RPTAlarmsRow
        
        Private eventAction As System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As RPTAlarmsRow, ByVal action As System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As RPTAlarmsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''AllValueField 資料列變更事件。
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class AllValueFieldRowChangeEvent
        Inherits System.EventArgs
        
        Private eventRow As AllValueFieldRow
        
        Private eventAction As System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As AllValueFieldRow, ByVal action As System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As AllValueFieldRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
