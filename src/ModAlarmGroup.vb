''' <summary>
''' Loads alarm groups from the AlarmGroupList table into the AlarmGroupList collection, keyed by ID
''' as a string. The Save methods write a group's alarm list, phone list or name back to the table
''' and log an event for each. These methods first look the group up in the collection, so
''' Load_AlarmGroupList must have run, and they rethrow any failure to the caller. NewSMSMsg sends a
''' message to the system phone list, and ConvterUnicode renders text as hex UTF-16 code units.
''' </summary>
Module modAlarmGroup
    Public AlarmGroupList As New Collection
    Public Sub Load_AlarmGroupList()
        AlarmGroupList.Clear()
        ' Read in Parameter 
        Dim DVAG As DataView = Get_DataTableSys("select * from AlarmGroupList order by id").DefaultView
        Dim I As Integer
        Dim AlarmGroup As clsAlarmGroup
        For I = 0 To DVAG.Count - 1
            Try
                AlarmGroup = New clsAlarmGroup
                '   Parameter Set
                AlarmGroup.ID = DVAG(I).Item("ID")
                AlarmGroup.GroupName = DVAG(I).Item("Name")
                AlarmGroup.SMSTelList = Split(DVAG(I).Item("SMSTelStr").ToString, ",")
                AlarmGroup.tmpAlarmList.Clear()
                AlarmGroup.AddAlarmHandler(DVAG(I).Item("AlarmStr").ToString)
            Catch ex As Exception
            End Try
            ' Add sits outside the Try, so a row whose fields failed to load is still added, and a
            ' duplicate-key error reaches the caller.
            AlarmGroupList.Add(AlarmGroup, AlarmGroup.ID)
        Next
    End Sub

    Public Sub NewSMSMsg(ByVal Msg As String)
        Dim I As Integer
        For I = 1 To MySystem.TelList.Length - 1  'TelList[0]是放語音電話
            If MySystem.TelList(I) <> "" Then
                ' Only entries accepted by IsNumeric get a message: "0912345678" passes, while
                ' "12-34" is skipped.
                If IsNumeric(MySystem.TelList(I)) Then MySMS.SendAlarmMsg(Msg, MySystem.TelList(I))
            End If
        Next I
    End Sub

    Public Function ConvterUnicode(ByVal Msg As String) As String
        Dim i As Short
        Dim HValue As String
        Dim LValue As String
        Dim CValue As String = ""
        Dim BValue() As Byte
        BValue = System.Text.Encoding.Unicode.GetBytes(Msg)
        ' Unicode here means UTF-16 little-endian, so each code unit is two bytes with the low
        ' byte first. Writing the high byte first gives four big-endian hex digits per unit; for
        ' example, "A" (bytes 41 00) becomes "0041".
        For i = 0 To BValue.Length / 2 - 1
            HValue = Hex(BValue(i * 2 + 1))
            LValue = Hex(BValue(i * 2))
            If Len(HValue) < 2 Then HValue = "0" & HValue
            If Len(LValue) < 2 Then LValue = "0" & LValue
            CValue = CValue & HValue & LValue
        Next i
        ConvterUnicode = CValue
    End Function

    ''' <summary>
    ''' Handlers are detached first. An empty AlarmStr leaves the group with no alarms. If a key in
    ''' AlarmStr is not in Taglist, the loop stops, the update and event below do not run and the
    ''' error goes to the caller.
    ''' </summary>
    Public Sub SaveAlarmGroupAlarm(ByVal ID As String, ByVal AlarmStr As String, ByVal LoginName As String)
        Try
            Dim AlarmGroup As clsAlarmGroup = AlarmGroupList.Item(ID)
            Dim aryAlarmStr() As String = Split(AlarmStr, ",")
            Dim I As Short
            AlarmGroup.RemoveAlarmHandler()
            For I = 0 To aryAlarmStr.Length - 1
                ' Split of an empty string returns one empty element, which this check skips;
                ' non-empty entries are used as string keys into Taglist.
                If AlarmStr <> "" Then AlarmGroup.AddAlarmHandler(Taglist.Item(aryAlarmStr(I)))
            Next I
            ' Single quotes are doubled for the SQL literal, and ID is concatenated unquoted.
            CommExcuteSys("update AlarmGroupList set AlarmStr='" & Replace(AlarmStr, "'", "''") & "' where ID=" & ID)
            MySystem.Record_Events("警報群組設定", AlarmGroup.GroupName, "警報設定", LoginName)
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Public Sub SaveAlarmGroupTel(ByVal ID As Short, ByVal TelStr As String, ByVal LoginName As String)
        Try
            ' Collection.Item takes a number as a 1-based position, so the ID goes in as its key.
            Dim AlarmGroup As clsAlarmGroup = AlarmGroupList.Item(CStr(ID))
            ' The in-memory list changes before the UPDATE runs, so if the UPDATE fails, the
            ' rethrown error leaves memory and table differing.
            AlarmGroup.SMSTelList = Split(TelStr, ",")
            CommExcuteSys("update AlarmGroupList set SMSTelStr='" & Replace(TelStr, "'", "''") & "' where ID=" & ID)
            MySystem.Record_Events("警報群組設定", AlarmGroup.GroupName, "電話設定", LoginName)
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Public Sub SaveAlarmGroupName(ByVal ID As Short, ByVal Name As String, ByVal LoginName As String)
        Try
            ' An unknown ID fails here, before any update. The event uses the in-memory GroupName,
            ' which this method does not change.
            Dim AlarmGroup As clsAlarmGroup = AlarmGroupList.Item(CStr(ID))
            CommExcuteSys("update AlarmGroupList set Name='" & Replace(Name, "'", "''") & "' where ID=" & ID)
            MySystem.Record_Events("警報群組設定", AlarmGroup.GroupName, "名稱設定", LoginName)
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Public Sub SaveSMSGroup(ByVal ID As Short, ByVal Name As String, ByVal VoiceTelStr As String, ByVal SMSTelStr As String, ByVal AlarmStr As String)
        Try
            ' All four columns are updated in one statement, and errors are swallowed, so the
            ' caller gets no signal of failure.
            CommExcuteSys("update SMSGroupList set VoiceTelStr='" & Replace(VoiceTelStr, "'", "''") & "',SMSTelStr='" & Replace(SMSTelStr, "'", "''") & "',AlarmStr='" & Replace(AlarmStr, "'", "''") & "',Name='" & Replace(Name, "'", "''") & "'" & " where ID=" & ID)
        Catch ex As Exception
        End Try
    End Sub

    Public Sub SetTelList(ByVal TelList() As String, ByVal GroupID As Short, ByVal LoginName As String)
        Dim TelStr As String
        Try
            Dim I As Integer
            ' Entries from index 1 are joined, each prefixed by a comma. The loop bound comes from
            ' MySystem.TelList, not from the passed array, and an index past the passed array is
            ' caught.
            For I = 1 To MySystem.TelList.Length - 1
                TelStr = TelStr & "," & TelList(I)
            Next I
        Catch ex As Exception

        End Try
    End Sub

End Module
