''' <summary>
''' Keeps live alarm state for the tags in Taglist. ChkAlarm polls every tag forever and, once a
''' tag's pending tmpAlarmStatus has held past its delay, commits it to AlarmStatus.
''' AlarmStatusChange writes alarm records and keeps AllAlarm in step: an entry is added on "H" and
''' removed on "", so a "" is expected after an "H". AlarmAck and ACK_AllAlarm move "H" alarms to
''' the acknowledged "A" state. SaveAlarmSet writes a tag's alarm settings to the TagList table and
''' logs what changed.
''' </summary>
Module ModAlarm
    ''' <summary>
    ''' Active alarms keyed by tag ID as a string, walked by ACK_AllAlarm using 1-based positions.
    ''' </summary>
    Public AllAlarm As New Collection
    Public Sub ChkAlarm()
        Dim Alarm As clsTag
        ' The loop never exits, so the caller gives up this thread to it; an exception in a sweep
        ' is swallowed and the next sweep restarts at the first tag.
        While (True)
            Try
                For I As Integer = 1 To Taglist.Count
                    Alarm = Taglist.Item(I)
                    If (Alarm.tmpAlarmStatus <> "" And Alarm.AlarmStatus = "") Or (Alarm.tmpAlarmStatus = "" And Alarm.AlarmStatus <> "") Then  '用來防止高低頻率切換告警時，會記錄警報訊息
                        ' For example, with a delay of 5 and a change at 10:00:00, a sweep at
                        ' 10:00:06 commits the change (6 > 5) while a sweep at 10:00:05 does not.
                        If (Now - Alarm.AlarmChgTime).TotalSeconds > Alarm.AlarmDelayTime Then
                            If Alarm.AlarmYN Then
                                ' Any non-empty pending state becomes "H". An acknowledged "A" is
                                ' left only when the pending state clears, because "A" with a
                                ' non-empty pending state fails the test above.
                                Alarm.AlarmStatus = IIf(Alarm.tmpAlarmStatus = "", "", "H")
                            Else
                                Alarm.AlarmStatus = ""
                            End If
                        End If
                    End If

                    ' Each tag costs at least 1 ms, so a sweep lasts at least as many milliseconds
                    ' as there are tags.
                    Application.DoEvents()
                    Threading.Thread.Sleep(1)
                Next I

            Catch ex As Exception
            End Try
            Application.DoEvents()
            Threading.Thread.Sleep(1)
            GC.Collect()
        End While
    End Sub

    Public Sub AlarmStatusChange(ByVal Alarm As clsTag)
        Try
            ' Case "A" does nothing, so an acknowledged alarm stays in AllAlarm until the state
            ' returns to "".
            Select Case Alarm.AlarmStatus
                Case "H"
                    If Alarm.DataMode = "AI" Then
                        ' For an AI tag with TagValue 25.3 and UnitName "°C", AlarmValue becomes
                        ' "25.3°C". Modes other than AI, DI and DO keep the old AlarmValue.
                        Alarm.AlarmValue = Alarm.TagValue & Alarm.UnitName
                    ElseIf Alarm.DataMode = "DI" Or Alarm.DataMode = "DO" Then
                        Alarm.AlarmValue = Alarm.TagValue
                    End If
                    Alarm.HTime = Format(Now, "yyyy/MM/dd HH:mm:ss")

                    Alarm.AckUser = ""
                    Alarm.AckTime = ""
                    Record_AlarmH(Alarm.ID, Alarm.HTime, Alarm.DescName, Alarm.AlarmValue)
                    ' Add throws if the ID is already a key; the record has already been written,
                    ' and the exception is swallowed.
                    AllAlarm.Add(Alarm, Alarm.ID)
                Case "A"
                Case ""
                    If Alarm.DataMode = "AI" Then
                        Alarm.AlarmValue = Alarm.TagValue & Alarm.UnitName
                    ElseIf Alarm.DataMode = "DI" Or Alarm.DataMode = "DO" Then
                        Alarm.AlarmValue = Alarm.TagValue
                    End If
                    ' Uses the HTime and acknowledgement fields captured while the alarm was
                    ' active. Remove throws for an ID that is not in AllAlarm, and that is
                    ' swallowed too.
                    Record_Alarm(Alarm.ID, Alarm.HTime, Alarm.DescName, Alarm.AlarmValue, Alarm.AckUser, Alarm.AckTime)
                    AllAlarm.Remove(Alarm.ID)
            End Select
        Catch ex As Exception

        End Try
    End Sub
    Public Sub AlarmAck(ByVal Alarm As clsTag)
        Try
            If Alarm.AlarmStatus = "H" Then
                Alarm.AckTime = Format(Now, "yyyy/MM/dd HH:mm:ss")
                Alarm.AlarmStatus = "A"
                ' The event is logged with whatever AckUser already holds.
                MySystem.Record_Events("警報確認", "A", Alarm.DescName, Alarm.AckUser)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Public Function SaveAlarmSet(ByVal Alarm As clsTag, ByVal LoginName As String) As Boolean
        Dim da As New OleDb.OleDbDataAdapter("Select  * from TagList where ID=?", SysDBConnStr)
        Dim BD As New System.Data.OleDb.OleDbCommandBuilder(da)
        Dim dt As New DataTable
        Dim ChangeMsg As String

        Try
            Alarm.ChkAlarm()
            da.SelectCommand.Parameters.AddWithValue("@ID", CInt(Alarm.ID))
            ' Rows(0) throws when no row has this ID, and the function then returns its default
            ' False.
            da.Fill(dt)
            ' Each field is compared before it is overwritten, adding "label:old->new"; for
            ' example, HH going from 80 to 90 adds ",HH:80->90". Only the first label has no
            ' leading comma.
            If dt.Rows(0).Item("DescName") <> Alarm.DescName Then ChangeMsg = "警報訊息:" & dt.Rows(0).Item("DescName") & "->" & Alarm.DescName
            dt.Rows(0).Item("DescName") = Alarm.DescName
            If dt.Rows(0).Item("UnitName").ToString <> Alarm.UnitName Then ChangeMsg = ChangeMsg & ",單位名稱:" & dt.Rows(0).Item("UnitName") & "->" & Alarm.UnitName
            dt.Rows(0).Item("UnitName") = Alarm.UnitName
            If dt.Rows(0).Item("strDecimal") <> Alarm.strdecimal Then ChangeMsg = ChangeMsg & ",小數點位數:" & dt.Rows(0).Item("strDecimal") & "->" & Alarm.strdecimal
            dt.Rows(0).Item("strDecimal") = Alarm.strdecimal
            If dt.Rows(0).Item("HH") <> Alarm.HH Then ChangeMsg = ChangeMsg & ",HH:" & dt.Rows(0).Item("HH") & "->" & Alarm.HH
            dt.Rows(0).Item("HH") = Alarm.HH
            If dt.Rows(0).Item("LL") <> Alarm.LL Then ChangeMsg = ChangeMsg & ",LL:" & dt.Rows(0).Item("LL") & "->" & Alarm.LL
            dt.Rows(0).Item("LL") = Alarm.LL
            If dt.Rows(0).Item("DataMode") <> Alarm.DataMode Then ChangeMsg = ChangeMsg & ",DataMode:" & dt.Rows(0).Item("DataMode") & "->" & Alarm.DataMode
            dt.Rows(0).Item("DataMode") = Alarm.DataMode
            If dt.Rows(0).Item("AlarmYN") <> Alarm.AlarmYN Then ChangeMsg = ChangeMsg & ",警報判斷:" & IIf(dt.Rows(0).Item("AlarmYN") = True, "開啟", "關閉") & "->" & IIf(Alarm.AlarmYN = True, "開啟", "關閉")
            dt.Rows(0).Item("AlarmYN") = Alarm.AlarmYN

            If dt.Rows(0).Item("SMSYN") <> Alarm.SMSYN Then ChangeMsg = ChangeMsg & ",簡訊發送:" & IIf(dt.Rows(0).Item("SMSYN") = True, "開啟", "關閉") & "->" & IIf(Alarm.SMSYN = True, "開啟", "關閉")
            dt.Rows(0).Item("SMSYN") = Alarm.SMSYN

            If dt.Rows(0).Item("AlarmDelayTime") <> Alarm.AlarmDelayTime Then ChangeMsg = ChangeMsg & ",延遲判斷:" & dt.Rows(0).Item("AlarmDelayTime") & "->" & Alarm.AlarmDelayTime
            dt.Rows(0).Item("AlarmDelayTime") = Alarm.AlarmDelayTime
            If dt.Rows(0).Item("VoiceID").ToString <> Alarm.VoiceID Then ChangeMsg = ChangeMsg & ",語音ID:" & dt.Rows(0).Item("VoiceID") & "->" & Alarm.VoiceID
            dt.Rows(0).Item("VoiceID") = Alarm.VoiceID

            ' The command builder derives the UPDATE from the single-table select. True is
            ' returned only after both the update and the event log succeed.
            da.Update(dt)
            RecordEvents("測點設定", Alarm.DescName, ChangeMsg, LoginName)
            SaveAlarmSet = True
        Catch ex As Exception
        End Try
    End Function

    Public Sub ACK_AllAlarm()
        Try
            For I As Integer = 1 To AllAlarm.Count
                ' Items are Object, so AlarmStatus and AlarmACK are resolved by late binding; an
                ' exception on any item skips the remaining items.
                If AllAlarm.Item(I).AlarmStatus = "H" Then

                    AllAlarm.Item(I).AlarmACK(LoginName)
                End If

            Next I
        Catch ex As Exception

        End Try
    End Sub
End Module
