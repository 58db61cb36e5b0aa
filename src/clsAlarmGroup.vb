''' <summary>
''' Holds an alarm group: its name, ID, phone lists and a collection of tags whose AlarmStatusChange
''' events it subscribes to. AddAlarmHandler resolves tags, either from comma-separated IDs in
''' Taglist or passed directly, and keys them by tag ID. RemoveAlarmHandler unsubscribes every
''' stored tag and empties the collection. When a subscribed tag changes status, AlarmStatusChange
''' builds an alarm or clear message and sends it through MySMS. In Send2BEM mode it sends once;
''' otherwise it sends to each phone number in SMSTelList found in the TelList table.
''' </summary>
Public Class clsAlarmGroup
    Public ID As String
    Public VoiceTelList() As String
    Public SMSTelList() As String
    Private _GroupName As String
    Public tmpAlarmList As New Collection
    Property GroupName() As String
        Get
            Return _GroupName
        End Get
        Set(ByVal Value As String)
            _GroupName = Value
        End Set
    End Property
    Public Sub SaveGroupAlarm(ByVal AlarmStr As String, ByVal LoginName As String)

    End Sub

    Public Sub SaveGroupTel(ByVal TelStr As String, ByVal LoginName As String)

    End Sub

    Public Sub SaveGroupEMail(ByVal EMail As String, ByVal LoginName As String)

    End Sub

    Public Sub SaveGroupName(ByVal Name As String, ByVal LoginName As String)

    End Sub

    Public Sub AddAlarmHandler(ByVal AlarmStr As String)
        Dim i As Int16, NewTag As clsTag, tmpAlarm() As String
        Try
            ' For example, "T1,T2" gives two IDs, and each is both the Taglist lookup and the
            ' collection key. A repeated ID makes Add throw, and the catch ends the loop with the
            ' earlier tags still subscribed.
            tmpAlarm = Split(AlarmStr, ",")
            '先清除之後才加入,以兒重複及舊資料的警報仍留在內
            RemoveAlarmHandler()
            For i = 0 To tmpAlarm.Length - 1
                NewTag = Taglist.Item(tmpAlarm(i))
                tmpAlarmList.Add(NewTag, NewTag.ID)
                AddHandler NewTag.AlarmStatusChange, AddressOf AlarmStatusChange
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Does not clear first, so it appends to what is already stored; a tag ID already present
    ''' makes Add throw before the handler is attached.
    ''' </summary>
    Public Sub AddAlarmHandler(ByVal Alarm As clsTag)
        Try
            tmpAlarmList.Add(Alarm, Alarm.ID)
            AddHandler Alarm.AlarmStatusChange, AddressOf AlarmStatusChange
        Catch ex As Exception

        End Try
    End Sub
    Public Sub RemoveAlarmHandler()
        Dim i As Int16, NewTag As clsTag
        ' Collection indexes are 1-based, hence 1 to Count.
        For i = 1 To tmpAlarmList.Count
            Try
                NewTag = tmpAlarmList.Item(i)
                RemoveHandler NewTag.AlarmStatusChange, AddressOf AlarmStatusChange
            Catch ex As Exception

            End Try
        Next
        tmpAlarmList.Clear()
    End Sub

    Public Sub AlarmStatusChange(ByVal Alarm As clsTag)
        Dim dtTelList As DataTable, SendMsg As String, tmpstr() As String, i As Integer
        Try
            ' TelList is read again on every status change, so phone edits take effect without
            ' reloading.
            dtTelList = Get_DataTableSys("select * from TelList")
            ' Only "H" and "" send anything; "A" and any other status return silently.
            Select Case Alarm.AlarmStatus
                Case "H" '確認為高警報
                    If Alarm.SMSYN = True Then
                        ' SMSTime is stamped only for high alarms.
                        Alarm.SMSTime = Now
                        If Alarm.DataMode = "AI" Then
                            SendMsg = Alarm.DescName & ",發生時間:" & Alarm.HTime & ",警報值:" & Alarm.TagValue & Alarm.UnitName
                        Else
                            ' For non-AI tags, UnitName holds slash-separated state labels picked
                            ' by TagValue: "Off/On" with value 1 gives "On".
                            tmpstr = Split(Alarm.UnitName, "/")
                            SendMsg = Alarm.DescName & ",發生時間:" & Alarm.HTime & ",警報值:" & tmpstr(Alarm.TagValue)
                        End If
                        ' Send2BEM passes only the description and an empty number, once per
                        ' event.
                        If modSMS.MySMS.SMSType = "Send2BEM" Then
                            MySMS.SendAlarmMsg(Alarm.DescName, "")
                        Else
                            ' Starts at 1, so SMSTelList(0) is never read. Each entry is a TelList
                            ' ID: "3" reads the row with ID 3. Non-numeric Tel values are skipped.
                            For i = 1 To SMSTelList.Length - 1
                                If IsNumeric(dtTelList.Select("ID=" & CInt(SMSTelList(i)))(0).Item("Tel")) Then
                                    MySMS.SendAlarmMsg(SendMsg, dtTelList.Select("ID=" & CInt(SMSTelList(i)))(0).Item("Tel"))
                                End If
                            Next
                        End If

                    End If
                Case "A"
                    Exit Sub
                Case ""
                    If Alarm.SMSYN = True Then
                        If Alarm.DataMode = "AI" Then
                            ' The clear time is the current time when the event is handled, unlike
                            ' the stored HTime used for the alarm.
                            SendMsg = Alarm.DescName & ",解除時間:" & Format(Now, "yyyy/MM/dd HH:mm:ss") & ",警報值:" & Alarm.TagValue & Alarm.UnitName
                        Else
                            tmpstr = Split(Alarm.UnitName, "/")
                            SendMsg = Alarm.DescName & ",解除時間:" & Format(Now, "yyyy/MM/dd HH:mm:ss") & "," & tmpstr(Alarm.TagValue)
                        End If
                        If modSMS.MySMS.SMSType = "Send2BEM" Then
                            MySMS.SendUNAlarmMsg(Alarm.DescName, "")
                        Else
                            For i = 1 To SMSTelList.Length - 1
                                If IsNumeric(dtTelList.Select("ID=" & CInt(SMSTelList(i)))(0).Item("Tel")) Then
                                    MySMS.SendUNAlarmMsg(SendMsg, dtTelList.Select("ID=" & CInt(SMSTelList(i)))(0).Item("Tel"))
                                End If
                            Next
                        End If

                    End If
            End Select
        Catch ex As Exception

        End Try
    End Sub
 
End Class
