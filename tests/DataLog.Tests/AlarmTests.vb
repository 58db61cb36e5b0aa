''' <summary>
''' Follows one AI tag through the whole alarm path. A value typed through SmsCheck above HH turns
''' the tag's grid row red, adds a row to the year's Alarms table and sends the group SMS, and a
''' value back in range undoes each of these. The phone, group 1's phone string and group 1's alarm
''' list are set before Try and cleared in Finally in reverse order, before the tag is deleted.
''' </summary>
<Collection("Program")>
Public Class AlarmTests
    ''' <summary>
    ''' A tag in alarm group 1, whose phone entry is TelList 1: a typed value beyond HH raises the
    ''' alarm after its delay and a value back in range clears it. Register 90 is read by no
    ''' command, so polling leaves the typed value alone.
    ''' </summary>
    <Fact>
    Public Sub AlarmTurnsTheRowRedRecordsItAndSendsTheGroupSms()
        Dim Desc As String = "測試警報" & Now.Ticks Mod 100000
        Dim Tag = ProgramFixture.AddTag(Desc, "AI", "90", HH:=50, LL:=-1, AlarmYN:=True, SMSYN:=True, Delay:=1)
        SmsCheck.SetTel(1, "0912345678")
        ' ",1" is the same phone string the group form saves when phone 1 is ticked.
        DataLog.modAlarmGroup.SaveAlarmGroupTel(1, ",1", "")
        DataLog.modAlarmGroup.SaveAlarmGroupAlarm("1", Tag.ID, "")
        Dim RowColor As Func(Of Color) = Function()
                                             Dim C As Color
                                             ' The grid belongs to the UI thread, so its row is
                                             ' found by tag ID in column 0 and read there.
                                             ProgramFixture.OnUI(Sub() C = ProgramFixture.Main.dgvTagList.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = Tag.ID).DefaultCellStyle.ForeColor)
                                             Return C
                                         End Function
        ' The Alarms table carries the year in its name; filtering on the tick-suffixed Desc keeps
        ' rows from earlier runs out of the count.
        Dim Alarms As Func(Of List(Of DataRow)) = Function() DataLog.modDataBase.Get_DataTableHis("select * from Alarms" & Now.Year, Now.Year).Rows.Cast(Of DataRow).Where(Function(r) r("Description").ToString = Desc).ToList
        Try
            SmsCheck.TypeValue(Tag, "75")
            Assert.True(ProgramFixture.WaitFor(Function() RowColor() = Color.Red, 10))
            Assert.True(ProgramFixture.WaitFor(Function() Alarms().Count = 1, 5))
            Assert.Equal("75", Alarms()(0)("AlarmValue"))
            ' The expected text is the description, then ",發生時間:" with the tag's HTime, then
            ' ",警報值:75".
            Assert.True(ProgramFixture.WaitFor(Function() SmsCheck.Sent("+886912345678", Desc & ",發生時間:" & Tag.HTime & ",警報值:75"), 30))
            SmsCheck.TypeValue(Tag, "30")
            Assert.True(ProgramFixture.WaitFor(Function() RowColor() = Color.Black, 10))
            Assert.True(ProgramFixture.WaitFor(Function() Alarms().Count = 2, 5))
            Assert.Equal("30", Alarms()(1)("AlarmValue"))
            ' The clearing message is matched only up to ",解除時間:", since the clear time isn't
            ' known to the test.
            Assert.True(ProgramFixture.WaitFor(Function() SmsCheck.Sent("+886912345678", Desc & ",解除時間:"), 30))
        Finally
            DataLog.modAlarmGroup.SaveAlarmGroupAlarm("1", "", "")
            DataLog.modAlarmGroup.SaveAlarmGroupTel(1, "", "")
            SmsCheck.SetTel(1, "")
            ProgramFixture.DeleteTag(Tag)
        End Try
    End Sub
End Class
