''' <summary>
''' Loads the system database's list of data tables into the shared DataTableList array, and builds
''' and runs the statement that creates a history table with one numeric column per tag.
''' Load_DataTableList fills the ID, name, RawID, table name, record cycle and tags of each entry.
''' Reced, LastRec and Tags2 keep their default values. CreateDataTable hands its SQL to
''' CommExcuteHis and discards any exception, so the caller cannot tell whether the table was
''' created.
''' </summary>
Module ModDataTable
    Public DataTableList() As DataTable_Type
    Public Structure DataTable_Type
        Public ID As Integer
        Public _Name As String
        Public _TableName As String
        Public Tags() As String
        Public RecCycle As Integer
        Public Reced As Boolean
        Public LastRec As Date
        Public RawID As Short
        Public Tags2() As String
        Public Property Name() As String
            Get
                Return _Name
            End Get
            Set(ByVal value As String)
                _Name = value
            End Set
        End Property
        Public Property TableName() As String
            Get
                Return _TableName
            End Get
            Set(ByVal value As String)
                _TableName = value
            End Set
        End Property
    End Structure
    Public Sub Load_DataTableList()
        Try
            ' Columns are read by position: ID, name, RawID, table name, record cycle, then a
            ' comma-separated tag list. Any error is shown and leaves the rows filled so far.
            Dim MyView As DataView = Get_DataTableSys("select * from DataTable order by id").DefaultView
            ' When the query returns no rows, ReDim to index -1 gives an empty array rather than
            ' Nothing.
            ReDim DataTableList(MyView.Count - 1)
            For i As Integer = 0 To MyView.Count - 1
                DataTableList(i).ID = MyView(i)(0)
                DataTableList(i).Name = MyView(i)(1)
                DataTableList(i).RawID = MyView(i)(2)
                DataTableList(i).TableName = MyView(i)(3)
                DataTableList(i).RecCycle = MyView(i)(4)
                ' ToString turns a NULL tag column into empty text before it is split, instead of
                ' failing.
                DataTableList(i).Tags = Split(MyView(i)(5).ToString, ",")
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    Public Sub CreateDataTable(ByVal Tags() As String, ByVal TableName As String)
        Try
            ' Closing brackets are removed from names so they cannot end a bracketed identifier
            ' early. Each column clause ends with a comma so the constraint clause can follow. For
            ' example, tags {"5","7"} and table "T" give [Tag5_RV], [Tag7_RV] and then CONSTRAINT
            ' [PK_T].
            Dim strsql As String = "CREATE TABLE [" & Replace(TableName, "]", "") & "] ([Index] Counter(1, 1) ,RecDate string  ,"
            For i = 0 To Tags.Length - 1
                strsql = strsql & "[Tag" & Replace(Tags(i), "]", "") & "_RV] numeric(20, 3)  default 0 ,"
            Next
            strsql = strsql & "CONSTRAINT [PK_" & Replace(TableName, "]", "") & "] PRIMARY KEY CLUSTERED ([Index]))"
            CommExcuteHis(strsql)
        Catch ex As Exception

        End Try
    End Sub
End Module
