''' <summary>
''' Drives the 警報群組設定 form (frmAlarmGroupSet_GSM) from the main menu on the program's UI thread, as
''' a user would. The first test checks that group 1's name, ticked phone and alarm tag reach the
''' AlarmGroupList row, the in-memory clsAlarmGroup and the SMS remarks, and that a test SMS goes
''' out. The second test deletes a tag while the form is still open, then ticks and saves that tag,
''' and requires that the save not report success. Both tests share ProgramFixture's running
''' program, so each one deletes the tag it adds.
''' </summary>
<Collection("Program")>
Public Class AlarmGroupTests
    <Fact>
    Public Sub NamePhonesAndAlarmsAreSavedAndLoggedAndTheTestSmsIsSent()
        Dim Tag = ProgramFixture.AddTag("群組警報", "AI", "91")
        ' AlarmGroupList is read from index 1, while the form's list box is 0-based. SelectedIndex
        ' 0 below, this Group and the ID=1 row in the queries must all be the same group for the
        ' asserts to hold.
        Dim Group As DataLog.clsAlarmGroup = DataLog.modAlarmGroup.AlarmGroupList(1)
        ' The tick suffix changes the name on each run, so an old value can't pass the checks. Mod
        ' binds tighter than &, so at most five digits are appended. OldName is kept so Finally
        ' can restore it.
        Dim OldName As String = Group.GroupName, Name As String = "測試群組" & Now.Ticks Mod 100000
        ' F is declared outside Try so Finally reuses the same open form instance to undo every
        ' change.
        Dim F As DataLog.frmAlarmGroupSet_GSM = Nothing
        Try
            Dim Msgs = ProgramFixture.OnUIMsg(Sub()
                                                  ProgramFixture.Main.ToolStripMenuItem1.PerformClick()
                                                  F = Application.OpenForms.OfType(Of DataLog.frmAlarmGroupSet_GSM).First
                                                  F.lbAlarmGroupList.SelectedIndex = 0
                                                  ' Setting SelectedIndex alone raises no Click, and
                                                  ' the form only loads the group's fields on Click.
                                                  ProgramFixture.Click(F.lbAlarmGroupList)
                                                  F.txtName.Text = Name
                                                  F.btnSetName.PerformClick()
                                                  ' The first phone checkbox is phone 1, which the
                                                  ' asserts below expect as ",1" in SMSTelStr.
                                                  CType(F.flpTelChk.Controls(0), CheckBox).Checked = True
                                                  F.btnTelSet.PerformClick()
                                                  F.clbAlarmList.SetItemChecked(F.clbAlarmList.Items.IndexOf(Tag), True)
                                                  F.btnSMSSet.PerformClick()
                                                  F.txtCOMMsg.Text = Name
                                                  F.txtCOMTel.Text = "0912345678"
                                                  F.btnSendMsg.PerformClick()
                                              End Sub)
            ' Each button shows one MsgBox, and OnUIMsg closes each box and collects its text in
            ' click order.
            Assert.Equal(New String() {"名稱設定完成!", "電話設定完成!", "警報設定完成!", "命令送出"}, Msgs)
            Dim Row = ProgramFixture.SysRows("select * from AlarmGroupList where ID=1").Rows(0)
            Assert.Equal({Name, ",1", Tag.ID}, {Row("Name"), Row("SMSTelStr"), Row("AlarmStr")})
            Assert.Equal(Name, Group.GroupName)
            ' The list holds an empty first entry before "1", matching the leading comma in the
            ' saved ",1".
            Assert.Equal({"", "1"}, Group.SMSTelList)
            ' tmpAlarmList is read from index 1 and must hold the very clsTag that AddTag
            ' returned, not a copy.
            Assert.Same(Tag, Group.tmpAlarmList(1))
            Assert.Equal({"名稱設定", "電話設定", "警報設定"}, SmsCheck.Remarks("警報群組設定", Name))
            ' The number typed as 0912345678 is expected with its leading 0 replaced by +886.
            ' Sending runs in the background, so the test polls for up to 30 seconds.
            Assert.True(ProgramFixture.WaitFor(Function() SmsCheck.Sent("+886912345678", Name), 30))
        Finally
            ' Cleanup goes back through the same form so that both the table row and the in-memory
            ' group revert. The tag must still exist at this point so it can be unticked in
            ' clbAlarmList.
            ProgramFixture.OnUIMsg(Sub()
                                       F.txtName.Text = OldName
                                       F.btnSetName.PerformClick()
                                       CType(F.flpTelChk.Controls(0), CheckBox).Checked = False
                                       F.btnTelSet.PerformClick()
                                       F.clbAlarmList.SetItemChecked(F.clbAlarmList.Items.IndexOf(Tag), False)
                                       F.btnSMSSet.PerformClick()
                                       F.Close()
                                   End Sub)
            ProgramFixture.DeleteTag(Tag)
        End Try
        ' Checked after Finally, so these asserts prove the cleanup left group 1 with no alarms in
        ' memory and an empty AlarmStr.
        Assert.Equal(0, Group.tmpAlarmList.Count)
        Assert.Equal("", ProgramFixture.SysRows("select * from AlarmGroupList where ID=1").Rows(0)("AlarmStr").ToString)
    End Sub

    ''' <summary>A tag deleted in 測點設定 while 警報群組設定 is open, then ticked and saved there.</summary>
    <Fact>
    Public Sub SavingADeletedTagIsReportedNotShownAsDone()
        Dim Tag = ProgramFixture.AddTag("群組刪除", "AI", "92")
        Dim F As DataLog.frmAlarmGroupSet_GSM = Nothing
        ProgramFixture.OnUIMsg(Sub()
                                   ProgramFixture.Main.ToolStripMenuItem1.PerformClick()
                                   F = Application.OpenForms.OfType(Of DataLog.frmAlarmGroupSet_GSM).First
                                   F.lbAlarmGroupList.SelectedIndex = 0
                                   ProgramFixture.Click(F.lbAlarmGroupList)
                               End Sub)
        ' The form stays open across this delete, so clbAlarmList still lists the deleted tag
        ' object.
        ProgramFixture.DeleteTag(Tag)
        Dim Msgs = ProgramFixture.OnUIMsg(Sub()
                                              F.clbAlarmList.SetItemChecked(F.clbAlarmList.Items.IndexOf(Tag), True)
                                              F.btnSMSSet.PerformClick()
                                              F.Close()
                                          End Sub)
        ' Assert.Single requires exactly one box from the save, and its text must be anything but
        ' the success message.
        Assert.NotEqual("警報設定完成!", Assert.Single(Msgs))
    End Sub
End Class
