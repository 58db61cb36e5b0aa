' Reads and writes three kinds of store: a system Access file for users and lookup data, history
' Access files kept under a His folder beside the executable, and SQL Server databases whose
' connection strings are built from module fields. The shared SysConn and HisConn connections are
' pointed at a file by TryConnDBSys and TryConnDBHis, and the history writers open HisConn when it
' is closed and leave it open. Assigning a new NowDBName runs ChkHisDB, which creates the history
' file if needed and binds HisConn to it, so that assignment must come before ChkTable,
' RecordEvents, the alarm recorders or RecDataTable. Each writer targets a per-year table, named
' by a prefix plus the year, and builds the table from a SQL template file when ChkTable cannot
' find it.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.IO

Module modDataBase

    ''' <summary>
    ''' Get_DataTableSys, CommExcuteSys, ChkUser, NewUser, SaveUser and DelUser read this string
    ''' each time they are called, so after TryConnDBSys runs they use the replacement path it
    ''' writes, not this initial value.
    ''' </summary>
    Public SysDBConnStr As String = "Provider=Microsoft.Jet.OLEDB.4.0;;" & _
   "Jet OLEDB:Database Password=<DB_PASSWORD>;" & _
   "Data Source=" & Application.StartupPath & "\DataLog.mdb"

    ''' <summary>
    ''' Shared system connection; it is opened only by TryConnDBSys, and SysComm is bound to it only
    ''' when that open succeeds.
    ''' </summary>
    Public SysConn As New OleDbConnection

    Public SysComm As New OleDb.OleDbCommand



    ''' <summary>
    ''' Shared history connection; CommExcuteHis, ChkTable, CreateTable, the Record methods and
    ''' RecDataTable all act on whatever file TryConnDBHis last assigned, opening it if closed and
    ''' leaving it open afterwards.
    ''' </summary>
    Public HisConn As New OleDbConnection

    Public HisComm As New OleDb.OleDbCommand

    ''' <summary>
    ''' TryConnHisDB builds HisDBConnStr from these fields, overwriting the Jet string that
    ''' TryConnDBHis stores in the same variable; whichever of the two runs last determines its
    ''' value.
    ''' </summary>
    Public DBServerName, DBName, DBUserID, DBPwd As String

    ''' <summary>
    ''' The setter acts only when the name changes; VB compares a Nothing backing field as an empty
    ''' string, so a first assignment of "" does nothing, while any other new name runs ChkHisDB to
    ''' create the file if needed and rebind HisConn.
    ''' </summary>
    Public Property NowDBName As String
        Get
            Return _NowDBName
        End Get
        Set(value As String)
            If _NowDBName <> value Then
                _NowDBName = value
                ChkHisDB(value)
            End If
        End Set
    End Property
    Private _NowDBName As String

    Public RemoteDBServerName, RemoteDBName, RemoteDBUserID, RemoteDBPwd As String

    Public HisDBConnStr As String

    Public RemoteDBConnStr As String


    ''' <summary>
    ''' Opens and closes a throwaway connection to His\&lt;DBName&gt;.mdb without touching HisConn;
    ''' any failure, including a missing file, gives False.
    ''' </summary>
    Public Function TryConnDB(ByVal DBName As String) As Boolean
        Dim tmpConn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + Application.StartupPath + "\His\" & DBName & ".mdb")

        Try
            tmpConn.Open()
            tmpConn.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' The connection string is replaced only after SysConn is closed, because a connection string
    ''' cannot be changed while the connection is open; if the open fails, SysConn keeps the new
    ''' string but stays closed and False is returned.
    ''' </summary>
    Public Function TryConnDBSys() As Boolean
        Try
            If SysConn.State = ConnectionState.Open Then
                SysConn.Close()
            End If
            SysDBConnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + Application.StartupPath + "\AlarmSMS.mdb"
            SysConn.ConnectionString = SysDBConnStr
            If SysConn.State = Data.ConnectionState.Closed Then
                SysConn.Open()
            End If
            SysComm.Connection = SysConn
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' If Open fails, HisConn is left closed but holds the new string, so the next lazy open in a
    ''' writer retries the same file.
    ''' </summary>
    Public Function TryConnDBHis(ByVal DBName As String) As Boolean
        Try
            If HisConn.State = ConnectionState.Open Then
                HisConn.Close()
            End If
            HisDBConnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + Application.StartupPath + "\His\" & DBName & ".mdb"
            HisConn.ConnectionString = HisDBConnStr
            If HisConn.State = Data.ConnectionState.Closed Then
                HisConn.Open()
            End If
            HisComm.Connection = HisConn
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Creates a new empty Jet file and returns True; on any exception, such as the file already
    ''' existing, it falls through and returns the Boolean default of False. Closing
    ''' ActiveConnection keeps the catalog from holding the new file open when ChkHisDB connects to
    ''' it next.
    ''' </summary>
    Public Function CreateDataBase(ByVal DBName As String) As Boolean
        Dim Cat As New ADOX.Catalog
        Try
            Cat.Create("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + Application.StartupPath + "\His\" & DBName & ".mdb")
            Cat.ActiveConnection.Close()
            Return True
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Builds a SQL Server string from DBServerName, DBName, DBUserID and DBPwd, stores it in
    ''' HisDBConnStr even when the probe fails, then opens and closes a temporary connection to test
    ''' it.
    ''' </summary>
    Public Function TryConnHisDB() As Boolean
        Dim tmpConn As New SqlConnection

        HisDBConnStr = "Persist Security Info=False;Initial Catalog=" & DBName & ";Data Source=" & DBServerName & ";User ID=" & DBUserID & ";PWD=" & DBPwd
        Try
            tmpConn.ConnectionString = HisDBConnStr
            tmpConn.Open()
            tmpConn.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function


    ''' <summary>
    ''' RemoteDBConnStr is what Get_DataTableRemote uses, so this must run first to set it; it is
    ''' stored even if the probe fails.
    ''' </summary>
    Public Function TryConnRemoteDB() As Boolean
        Dim tmpConn As New SqlConnection

        RemoteDBConnStr = "Persist Security Info=False;Initial Catalog=" & RemoteDBName & ";Data Source=" & RemoteDBServerName & ";User ID=" & RemoteDBUserID & ";PWD=" & RemoteDBPwd
        Try
            tmpConn.ConnectionString = RemoteDBConnStr
            tmpConn.Open()
            tmpConn.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Fill opens and closes its own connection; any error is swallowed and the table is returned
    ''' as is, so an empty result can mean either no rows or a failed query.
    ''' </summary>
    Public Function Get_DataTableRemote(ByVal SqlStr As String) As DataTable
        Dim ada As New SqlDataAdapter(SqlStr, RemoteDBConnStr)
        Dim tmpDT As New DataTable
        Try
            ada.Fill(tmpDT)

        Catch ex As Exception

        End Try
        Return tmpDT

    End Function

    ''' <summary>
    ''' Uses its own connection to His\&lt;DBName&gt;.mdb, separate from HisConn; GetHisValue passes
    ''' a year here, so each year's data is read from a file named after that year. Never returns
    ''' Nothing.
    ''' </summary>
    Public Function Get_DataTableHis(ByVal SqlStr As String, ByVal DBName As String) As DataTable
        Dim DBPath As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\His\" & DBName & ".mdb"
        Dim ada As New OleDbDataAdapter(SqlStr, DBPath)
        Dim tmpDT As New DataTable
        Try
            ada.Fill(tmpDT)

        Catch ex As Exception

        End Try
        Return tmpDT
    End Function
    ''' <summary>
    ''' Works from the current SysDBConnStr text, not from SysConn, so it works whether or not
    ''' TryConnDBSys has opened the shared connection.
    ''' </summary>
    Public Function Get_DataTableSys(ByVal SqlStr As String) As DataTable
        Dim ada As New OleDbDataAdapter(SqlStr, SysDBConnStr)
        Dim tmpDT As New DataTable
        Try
            ada.Fill(tmpDT)
        Catch ex As Exception

        End Try
        Return tmpDT
    End Function


    ''' <summary>
    ''' The local SysConn hides the module-level one, so every call opens and closes its own
    ''' connection; on error the connection is closed and the exception is rethrown to the caller.
    ''' </summary>
    Public Sub CommExcuteSys(ByVal Sqlstr As String)
        Dim SysConn As New OleDbConnection(SysDBConnStr)
        Dim SysCmd As New OleDbCommand(Sqlstr, SysConn)
        Try
            SysConn.Open()
            SysCmd.CommandText = Sqlstr
            SysCmd.ExecuteNonQuery()
        Catch ex As Exception
            SysConn.Close()
            Throw
        End Try
        If SysConn.State = Data.ConnectionState.Open Then
            SysConn.Close()
        End If
    End Sub


    ''' <summary>
    ''' Uses the shared HisConn and leaves it open; exceptions reach the caller.
    ''' </summary>
    Public Sub CommExcuteHis(ByVal Sqlstr As String)
        Dim HisCmd As New OleDbCommand(Sqlstr, HisConn)
        Try

            If HisConn.State = ConnectionState.Closed Then
                HisConn.Open()
            End If

            HisCmd.ExecuteNonQuery()


        Catch ex As Exception
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' Returns True only on an exact name match; when no table matches or the schema query fails,
    ''' it returns the Boolean default of False, which makes callers try to create the table.
    ''' </summary>
    Public Function ChkTable(ByVal TableName As String) As Boolean
        Try

            Dim tl As DataTable
            Try

                If HisConn.State = ConnectionState.Closed Then
                    HisConn.Open()
                End If
                ' In the OLE DB tables schema, column index 2 holds TABLE_NAME.
                tl = HisConn.GetSchema("tables")
                For i As Integer = 0 To tl.Rows.Count - 1
                    If tl.Rows(i).Item(2) = TableName Then
                        ChkTable = True
                        Exit Function
                    End If

                Next

            Catch ex As Exception

            End Try
        Finally

        End Try

    End Function

    ''' <summary>
    ''' Reads the template from the startup folder and replaces every literal "TableName" in it with
    ''' the real name, so a template line CREATE TABLE TableName (...) becomes a create for, say,
    ''' "Alarms" plus the year. ReadAllText sits outside the Try block, so a missing template throws
    ''' to the caller, while execution errors are swallowed.
    ''' </summary>
    Public Function CreateTable(ByVal SqlFileName As String, ByVal TableName As String) As Boolean
        Dim Cmdstr As String = My.Computer.FileSystem.ReadAllText(Application.StartupPath & "\" & SqlFileName)
        Dim cmd As New OleDbCommand(Replace(Cmdstr, "TableName", TableName), HisConn)
        Try
            If HisConn.State = ConnectionState.Closed Then HisConn.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' The table comes from the current year, so the first event of a new year creates that year's
    ''' table before the insert.
    ''' </summary>
    Public Sub RecordEvents(ByVal EventMsg As String, ByVal State As String, ByVal Remark As String, ByVal LoginName As String)

        Dim TableName As String = "Events" & Year(Now())
        Dim Cmd As New OleDbCommand("INSERT INTO " & TableName & "(Recdate,msg,State,LoginName,remark)  VALUES (@Recdate,@msg,@State,@LoginName,@remark)", HisConn)
        Try

            If ChkTable(TableName) = False Then
                CreateTable("Table_Events.sql", TableName)
            End If

            If HisConn.State = ConnectionState.Closed Then HisConn.Open()
            ' OleDb binds parameters by position, not by name, so these calls must stay in the
            ' same order as the VALUES list; Nothing strings below become DBNull.
            Cmd.Parameters.AddWithValue("@Recdate", Format(Now, "yyyy/MM/dd HH:mm:ss"))
            Cmd.Parameters.AddWithValue("@msg", EventMsg)
            Cmd.Parameters.AddWithValue("@State", State)
            Cmd.Parameters.AddWithValue("@LoginName", IIf(LoginName Is Nothing, DBNull.Value, LoginName))
            Cmd.Parameters.AddWithValue("@remark", IIf(Remark Is Nothing, DBNull.Value, Remark))

            Cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' The table year comes from HTime rather than from the current time, so an alarm raised late
    ''' in one year but recorded after it is stored in the year it occurred, while ReTime records
    ''' the current time.
    ''' </summary>
    Public Sub Record_Alarm(ByVal ID As Integer, ByVal HTime As Date, ByVal Desc As String, ByVal AlarmValue As String, ByVal AckUser As String, ByVal AckTime As String)
        Dim TableName As String = "Alarms" & Year(HTime)
        Dim Cmd As New OleDbCommand("INSERT INTO " & TableName & "(ID,RecDate,ReTime,Description,AlarmValue,AckUser,AckTime)  VALUES (@ID,@RecDate,@ReTime,@Description,@AlarmValue,@AckUser,@AckTime)", HisConn)
        Try
            If ChkTable(TableName) = False Then

                CreateTable("Table_Alarms.sql", TableName)

            End If
            If HisConn.State = ConnectionState.Closed Then HisConn.Open()
            Cmd.Parameters.AddWithValue("@ID", ID)
            Cmd.Parameters.AddWithValue("@RecDate", Format(HTime, "yyyy/MM/dd HH:mm:ss"))
            Cmd.Parameters.AddWithValue("@ReTime", Format(Now(), "yyyy/MM/dd HH:mm:ss"))
            Cmd.Parameters.AddWithValue("@Description", Desc)
            Cmd.Parameters.AddWithValue("@AlarmValue", IIf(AlarmValue Is Nothing, DBNull.Value, AlarmValue))
            Cmd.Parameters.AddWithValue("@AckUser", IIf(AckUser Is Nothing, DBNull.Value, AckUser))
            Cmd.Parameters.AddWithValue("@AckTime", IIf(AckTime Is Nothing, DBNull.Value, AckTime))
            Cmd.ExecuteNonQuery()

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Inserts only ID, RecDate, Description and AlarmValue into the same per-year alarm table,
    ''' leaving the other columns to whatever the template defines.
    ''' </summary>
    Public Sub Record_AlarmH(ByVal ID As Integer, ByVal HTime As Date, ByVal Desc As String, ByVal AlarmValue As String)
        Dim TableName As String = "Alarms" & Year(HTime)
        Dim Cmd As New OleDbCommand("INSERT INTO " & TableName & "(ID,RecDate,Description,AlarmValue)  VALUES (@ID,@RecDate,@Description,@AlarmValue)", HisConn)
        Try
            If ChkTable(TableName) = False Then

                CreateTable("Table_Alarms.sql", TableName)

            End If
            If HisConn.State = ConnectionState.Closed Then HisConn.Open()
            Cmd.Parameters.AddWithValue("@ID", ID)
            Cmd.Parameters.AddWithValue("@RecDate", Format(HTime, "yyyy/MM/dd HH:mm:ss"))
            Cmd.Parameters.AddWithValue("@Description", Desc)
            Cmd.Parameters.AddWithValue("@AlarmValue", IIf(AlarmValue Is Nothing, DBNull.Value, AlarmValue))
            Cmd.ExecuteNonQuery()
        Catch ex As Exception

        End Try


    End Sub


    ''' <summary>
    ''' Nothing credentials are sent as "" rather than null. On a match, Name and Position from the
    ''' first row are copied into LoginName and Position and True is returned; if Position is
    ''' DBNull, the conversion throws after LoginName is already set, and the result is False.
    ''' </summary>
    Public Function ChkUser(ByVal ID As String, ByVal PWD As String) As Boolean
        Dim SqlStr As String = "select * from [UserList] where id=@ID and pwd=@PWD"
        Dim dt As New DataTable
        Try
                Dim ada As New OleDbDataAdapter(SqlStr, SysDBConnStr)
                ada.SelectCommand.Parameters.AddWithValue("@ID", If(ID, ""))
                ada.SelectCommand.Parameters.AddWithValue("@PWD", If(PWD, ""))
                ada.Fill(dt)
                If dt.Rows.Count > 0 Then
                    LoginName = dt.Rows(0).Item("Name")
                    Position = dt.Rows(0).Item("Position")
                    Return True
                End If
        Catch ex As Exception

        End Try

    End Function


    ''' <summary>
    ''' Builds one grouped query per year and merges the results. The 5, 10 and 30 minute buckets
    ''' subtract minute mod N, so 10:37 with "5分" becomes 10:35. Each group's SelTag is cut at its
    ''' first "-" and split on commas, and p numbers columns across all groups: SelTag "3,7-x" with
    ''' OperParam "Avg" gives Avg(Tag3_RV) as Value1 and Avg(Tag7_RV) as Value2. An unlisted Range
    ''' leaves FieldsSql and GroupBy empty.
    ''' </summary>
    Public Function GetHisValue(ByVal SDate As Date, ByVal EDate As Date, ByVal RPTGroup() As ModReport.RPTGroupType, ByVal OperParam As String, ByVal Range As String, ByVal TableName As String) As DataTable


        Dim TotalDT As DataTable
        Try
            Dim p As Short
            Dim j As Integer
            Dim FieldsSql As String
            Dim GroupBy As String
            Dim selTag() As String
            Select Case Range
                Case "1分"
                    FieldsSql = "format(recdate,'yyyy/MM/dd HH:mm') as 時間"
                    GroupBy = " Group By format(recdate,'yyyy/MM/dd HH:mm')"
                Case "5分"
                    FieldsSql = ("format(dateadd('n',(MINUTE(recdate) mod 5)*-1,recdate),'yyyy/MM/dd HH:mm') as 時間")
                    GroupBy = (" group by  format(dateadd('n',(MINUTE(recdate) mod 5)*-1,recdate),'yyyy/MM/dd HH:mm')")
                Case "10分"
                    FieldsSql = ("format(dateadd('n',(MINUTE(recdate) mod 10)*-1,recdate),'yyyy/MM/dd HH:mm') as 時間")
                    GroupBy = (" group by  format(dateadd('n',(MINUTE(recdate) mod 10)*-1,recdate),'yyyy/MM/dd HH:mm')")
                Case "30分"
                    FieldsSql = ("format(dateadd('n',(MINUTE(recdate) mod 30)*-1,recdate),'yyyy/MM/dd HH:mm') as 時間")
                    GroupBy = (" group by  format(dateadd('n',(MINUTE(recdate) mod 30)*-1,recdate),'yyyy/MM/dd HH:mm')")
                Case "60分"
                    FieldsSql = "format(recdate,'yyyy/MM/dd HH:00') as 時間"
                    GroupBy = " Group By format(recdate,'yyyy/MM/dd HH:00')"
                Case "1日"
                    FieldsSql = "format(recdate,'yyyy/MM/dd')  as 時間"
                    GroupBy = " Group By format(recdate,'yyyy/MM/dd')"
                Case "1月"
                    FieldsSql = "format(recdate,'yyyy/MM')  as 時間"
                    GroupBy = " Group By format(recdate,'yyyy/MM')"
            End Select

            For i = 0 To RPTGroup.Length - 1
                selTag = Split(Split(RPTGroup(i).SelTag, "-")(0), ",")

                For j = 0 To selTag.Length - 1
                    p = p + 1
                    FieldsSql = FieldsSql & "," & OperParam & "(Tag" & selTag(j) & "_RV) as Value" & p
                Next
            Next
            ' Each year k names both the file His\<k>.mdb and the table TableName & k; the full
            ' SDate to EDate range is applied to every year's table.
            For k = SDate.Year To EDate.Year
                Dim YearTableName As String = TableName & k


                ' Recdate is compared with text bounds formatted as yyyy/MM/dd HH:mm, so both
                ' bounds are cut to the minute.
                Dim SqlStr As String = "Select " & FieldsSql & " from " & YearTableName & "  where  recdate between '" & Format(SDate, "yyyy/MM/dd HH:mm") & "' and '" & Format(EDate, "yyyy/MM/dd HH:mm") & "' " & GroupBy
                Dim tmpdt As DataTable = Get_DataTableHis(SqlStr, k)
                If Not tmpdt Is Nothing Then
                    If TotalDT Is Nothing Then
                        TotalDT = tmpdt
                    Else

                        ' With no primary key set, Merge appends the rows, so buckets from
                        ' different years are stacked one after another.
                        TotalDT.Merge(tmpdt)

                    End If
                End If
            Next

        Catch ex As Exception

        End Try

        Return TotalDT

    End Function


    ''' <summary>
    ''' Opens its own connection, inserts the row and logs the change through
    ''' MySystem.Record_Events; on failure it closes the connection and rethrows.
    ''' </summary>
    Public Sub NewUser(ByVal ID As String, ByVal PWD As String, ByVal Name As String, ByVal Position As String, ByVal LoginName As String)
        Dim UserConn As New OleDbConnection(SysDBConnStr)
        Dim UserComm As New OleDbCommand("INSERT INTO [UserList] (ID,PWD,Name,[Position]) VALUES (@ID,@PWD,@Name,@Position)", UserConn)

        Try
            UserComm.Parameters.AddWithValue("@ID", ID)
            UserComm.Parameters.AddWithValue("@PWD", PWD)
            UserComm.Parameters.AddWithValue("@Name", Name)
            UserComm.Parameters.AddWithValue("@Position", Position)

            If UserConn.State = Data.ConnectionState.Closed Then
                UserConn.Open()
            End If
            UserComm.ExecuteNonQuery()
            MySystem.Record_Events("帳號編輯", "新增帳號", ID & "," & Name, LoginName)
            UserConn.Close()
        Catch ex As Exception
            UserConn.Close()
            Throw
        End Try
    End Sub

    Public Sub SaveUser(ByVal OldID As String, ByVal ID As String, ByVal PWD As String, ByVal Name As String, ByVal Position As String, ByVal LoginName As String)
        Dim UserConn As New OleDbConnection(SysDBConnStr)
        ' The row is found by OldID (Nothing becomes ""), so the ID itself can be changed; the
        ' parameters follow the SET list and then the WHERE clause, because OleDb binds them by
        ' position.
        Dim UserComm As New OleDbCommand("update [UserList] set ID=@ID,PWD=@PWD,Name=@Name,[Position]=@Position Where ID=@OldID", UserConn)

        Try
            UserComm.Parameters.AddWithValue("@ID", ID)
            UserComm.Parameters.AddWithValue("@PWD", PWD)
            UserComm.Parameters.AddWithValue("@Name", Name)
            UserComm.Parameters.AddWithValue("@Position", Position)
            UserComm.Parameters.AddWithValue("@OldID", If(OldID, ""))

            If UserConn.State = Data.ConnectionState.Closed Then
                UserConn.Open()
            End If
            UserComm.ExecuteNonQuery()
            MySystem.Record_Events("帳號編輯", "儲存帳號", ID & "," & Name, LoginName)
            UserConn.Close()
        Catch ex As Exception
            ' Unlike NewUser, the error is not rethrown, so the caller continues as though the
            ' save succeeded.
            UserConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes by ID and logs the change; a failure is swallowed after the connection is closed.
    ''' </summary>
    Public Sub DelUser(ByVal ID As String, ByVal LoginName As String)
        Dim UserConn As New OleDbConnection(SysDBConnStr)
        Dim UserComm As New OleDbCommand("delete from  [UserList] Where ID=@ID", UserConn)
        Try
            UserComm.Parameters.AddWithValue("@ID", ID)
            If UserConn.State = Data.ConnectionState.Closed Then
                UserConn.Open()

            End If
            UserComm.ExecuteNonQuery()
            MySystem.Record_Events("帳號編輯", "刪除帳號", ID, LoginName)

            UserConn.Close()
        Catch ex As Exception
            UserConn.Close()
        End Try


    End Sub


    ''' <summary>
    ''' A failed query still yields an empty table from Get_DataTableSys, so MySystem.SysDT is
    ''' replaced with an empty table rather than being left as it was.
    ''' </summary>
    Sub LoadSysDT(ByVal SQLStr As String)
        Try


            Dim SysDT As DataTable = Get_DataTableSys(SQLStr)
            MySystem.SysDT = SysDT
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Runs from the NowDBName setter. If CreateDataBase fails, TryConnDBHis is still called and
    ''' its False result is ignored, leaving HisConn closed.
    ''' </summary>
    Public Sub ChkHisDB(ByVal DBName As String)
        Dim DBPath As String = Application.StartupPath & "\His\"
        Try

            If My.Computer.FileSystem.DirectoryExists(DBPath) = False Then
                My.Computer.FileSystem.CreateDirectory(DBPath)
            End If
            If File.Exists(DBPath & DBName & ".mdb") = False Then

                CreateDataBase(DBName)
                TryConnDBHis(DBName)

            Else
                TryConnDBHis(DBName)
            End If

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' For each configured data table, writes one row of the current tag values when the minute
    ''' matches that table's cycle. The inner Try lets one failed insert pass without stopping the
    ''' others, while the outer Try ends the whole loop.
    ''' </summary>
    Public Sub RecDataTable(ByVal tmpDate As DateTime)
        Try
            For i As Integer = 0 To ModDataTable.DataTableList.Length - 1
                Dim CmdStr As String

                ' Only the minute is tested: RecCycle 15 records at minutes 0, 15, 30 and 45, a
                ' cycle of 60 or more records only at minute 0, and a RecCycle of 0 throws a
                ' division error that the outer Try catches.
                If tmpDate.Minute Mod ModDataTable.DataTableList(i).RecCycle = 0 Then
                    Dim Tablename As String = ModDataTable.DataTableList(i).TableName & tmpDate.Year
                    If ChkTable(Tablename) = False Then
                        ModDataTable.CreateDataTable(ModDataTable.DataTableList(i).Tags, Tablename)

                    End If
                    CmdStr = "insert into " & Tablename & " (RecDate"
                    For j As Integer = 0 To ModDataTable.DataTableList(i).Tags.Length - 1
                        CmdStr = CmdStr & ",Tag" & ModDataTable.DataTableList(i).Tags(j) & "_RV"


                    Next
                    ' RecDate is written as text cut to the minute, matching the format
                    ' GetHisValue uses for its range bounds.
                    CmdStr = CmdStr & ")" & " Values(" & "'" & Format(tmpDate, "yyyy/MM/dd HH:mm") & "'"
                    Dim HisCmd As New OleDbCommand()
                    HisCmd.Connection = HisConn
                    For k As Integer = 0 To ModDataTable.DataTableList(i).Tags.Length - 1

                        CmdStr += ",@V" & k
                        ' Parameter @Vk carries the current value of the k-th tag, so its position
                        ' lines up with the k-th Tag column added above.
                        HisCmd.Parameters.AddWithValue("@V" & k, modTag.Taglist(ModDataTable.DataTableList(i).Tags(k)).TagValue())

                    Next
                    CmdStr = CmdStr & ") "
                    HisCmd.CommandText = CmdStr
                    Try
                        If HisConn.State = ConnectionState.Closed Then
                            HisConn.Open()
                        End If
                        HisCmd.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                End If
            Next

        Catch ex As Exception

        End Try
    End Sub

End Module
