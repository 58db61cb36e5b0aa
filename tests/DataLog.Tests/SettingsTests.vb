''' <summary>
''' Drives the program's settings forms through the main menu on the UI thread. Each change is
''' checked in three places: the system tables read through SysRows, the live objects in modSys,
''' modDriver and modTag, and the main window's status text and tag grid. Each helper opens a form,
''' fills the panel that is the first control of GroupBox1, clicks set or save, and returns the
''' messages shown. Every test restores driver ComRTU, times 1000/300 and SMS port COM2 in Finally
''' blocks, because the other tests in the Program collection expect that starting state.
''' </summary>
<Collection("Program")>
Public Class SettingsTests
    ''' <summary>Opens 連線設定 from the menu, checks the panel, saves the given Timeout and PollTime.</summary>
    Private Function SetDriverTimes(ByVal Timeout As String, ByVal Poll As String) As List(Of String)
        ' The panel checks run before editing: the serial settings must be COM1/9600/None/8/1, and
        ' the shown PollTime must equal the live driver's. Because the Finally block puts 300
        ' back, the next call sees the same values.
        Return ProgramFixture.OnUIMsg(Sub()
                                          ProgramFixture.Main.連線設定ToolStripMenuItem.PerformClick()
                                          Dim F = DataLog.My.MyProject.Forms.frmDriverSet
                                          ' The cast to UCComPortSet fails if GroupBox1 holds a
                                          ' different panel.
                                          Dim P As DataLog.UCComPortSet = F.GroupBox1.Controls(0)
                                          Assert.Equal({"COM1", "9600", "None", "8", "1"}, {P.cbComPort.Text, P.cbBaudRate.Text, P.cbParity.Text, P.cbDataBits.Text, P.cbStopBits.Text})
                                          Assert.Equal(CStr(DataLog.modSys.MyDriver.PollTime), P.txtPollTime.Text)
                                          P.txtTimeout.Text = Timeout
                                          P.txtPollTime.Text = Poll
                                          F.btnSet.PerformClick()
                                      End Sub)
    End Function

    <Fact>
    Public Sub DriverSetShowsTheSerialSettingsAndSavesTimes()
        Try
            Assert.Equal({"設定完成"}, SetDriverTimes("1500", "400"))
            Dim Row = ProgramFixture.SysRows("select * from DriverList where ID=1").Rows(0)
            ' The saved times must reach DriverList row 1. The next line checks that they also
            ' reach the running driver.
            Assert.Equal({1500, 400}, {CInt(Row("TimeOut")), CInt(Row("PollTime"))})
            Assert.Equal({1500, 400}, {DataLog.modSys.MyDriver.TimeOut, DataLog.modSys.MyDriver.PollTime})
            Assert.Equal("連線方式:ComRTU(COM1:9600,0,8,0)", ProgramFixture.Main.tsslblDriver.Text)
        Finally
            ' Runs even after a failure, so later tests start with timeout 1000 and poll time 300.
            SetDriverTimes("1000", "300")
        End Try
    End Sub

    ''' <summary>Opens 連線設定 from the menu, picks the driver and saves.</summary>
    Private Function PickDriver(ByVal Name As String) As List(Of String)
        Return ProgramFixture.OnUIMsg(Sub()
                                          ProgramFixture.Main.連線設定ToolStripMenuItem.PerformClick()
                                          Dim F = DataLog.My.MyProject.Forms.frmDriverSet
                                          F.cbDriverList.Text = Name
                                          ' Setting the combo's Text switches the panel's
                                          ' SelDriver to the very instance held in DriverList.
                                          Assert.Same(DataLog.modDriver.DriverList(Name), CType(F.GroupBox1.Controls(0), DataLog.UCComPortSet).SelDriver)
                                          F.btnSet.PerformClick()
                                      End Sub)
    End Function

    <Fact>
    Public Sub PickingAnotherDriverSavesItAndSwitchesPolling()
        ' Keeps the original driver so the test can show it is closed on the switch and the same
        ' object is back afterwards.
        Dim Before As DataLog.clsComRTU = DataLog.modSys.MyDriver
        Try
            Assert.Equal({"設定完成"}, PickDriver("ComRTU2"))
            Assert.Equal("ComRTU2", ProgramFixture.SysRows("select DriverName from SysSet").Rows(0)(0))
            Assert.Same(DataLog.modDriver.DriverList("ComRTU2"), DataLog.modSys.MyDriver)
            ' The replaced driver must be closed once polling moves to ComRTU2.
            Assert.False(Before.IsOpen)
            Assert.Equal("連線方式:ComRTU2(COM1:9600,0,8,0)", ProgramFixture.Main.tsslblDriver.Text)
        Finally
            Assert.Equal({"設定完成"}, PickDriver("ComRTU"))
        End Try
        Assert.Same(Before, DataLog.modSys.MyDriver)
        ' Reopening after the switch back is not immediate, so the test polls until IsOpen turns
        ' true.
        Assert.True(ProgramFixture.WaitFor(Function() Before.IsOpen, 10))
    End Sub

    <Fact>
    Public Sub ANonNumericTimeoutGivesAMessage()
        ' A non-numeric timeout gives one message other than "設定完成". The form is then closed so
        ' the next test opens a fresh one.
        Dim Msgs = SetDriverTimes("abc", "300")
        ProgramFixture.OnUI(Sub() DataLog.My.MyProject.Forms.frmDriverSet.Close())
        Assert.Equal(1, Msgs.Count)
        Assert.NotEqual("設定完成", Msgs(0))
    End Sub

    ''' <summary>Opens 簡訊設定 from the menu, checks the shown port and saves Port.</summary>
    Private Function SetSMSPort(ByVal Port As String, ByVal Shown As String) As List(Of String)
        Return ProgramFixture.OnUIMsg(Sub()
                                          ' Clearing the status text first lets the later assert
                                          ' prove that saving rewrote it.
                                          ProgramFixture.Main.tssSMSType.Text = ""
                                          ProgramFixture.Main.簡訊設定ToolStripMenuItem.PerformClick()
                                          Dim F = DataLog.My.MyProject.Forms.frmSMSSet
                                          Dim P As DataLog.UCSMSSet = F.GroupBox1.Controls(0)
                                          ' Passing Nothing for Shown skips the check; the restore
                                          ' call in Finally uses this.
                                          If Shown IsNot Nothing Then Assert.Equal({"GSM簡訊機", Shown}, {F.cbSMSList.Text, P.cbPort.Text})
                                          P.cbPort.Text = Port
                                          F.btnSet.PerformClick()
                                      End Sub)
    End Function

    <Fact>
    Public Sub SMSSetSavesSenderAndPort()
        Try
            ' The port starts at COM2 and is saved as COM3. The result must show in SMSList,
            ' SysSet and the status bar.
            Assert.Equal({"設定成功!"}, SetSMSPort("COM3", "COM2"))
            Assert.Equal("COM3", ProgramFixture.SysRows("select Port from SMSList where SMSType='GSM'").Rows(0)(0))
            Assert.Equal("GSM", ProgramFixture.SysRows("select SMSType from SysSet").Rows(0)(0))
            Assert.Equal("簡訊模式:GSM簡訊機", ProgramFixture.Main.tssSMSType.Text)
        Finally
            SetSMSPort("COM2", Nothing)
        End Try
    End Sub

    <Fact>
    Public Sub TagEditAddsSavesAndDeletesAIAndDITags()
        ' The third argument is stored as TagName. For the DI tag, Bit becomes Length and the
        ' program fills in DataType "Bit" and UnitName "OFF/ON".
        Dim AI = ProgramFixture.AddTag("設定類比", "AI", "3", HH:=80, LL:=5, DataType:="Int16")
        Dim DI = ProgramFixture.AddTag("設定數位", "DI", "4", Bit:=2)
        Dim GridRow = Function(T As DataLog.clsTag)
                          Dim R As DataGridViewRow = Nothing
                          ' FirstOrDefault returns Nothing when no row's first cell holds the ID;
                          ' the check after deletion relies on this.
                          ProgramFixture.OnUI(Sub() R = ProgramFixture.Main.dgvTagList.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(g) CStr(g.Cells(0).Value) = T.ID))
                          Return R
                      End Function
        Dim DBRow = Function(T As DataLog.clsTag) ProgramFixture.SysRows("select * from TagList where [index]=" & CInt(T.ID)).Rows
        Try
            Assert.Equal({"AI", "Int16", "3", "80"}, {DBRow(AI)(0)("DataMode"), DBRow(AI)(0)("DataType"), DBRow(AI)(0)("TagName"), CStr(DBRow(AI)(0)("HH"))})
            Assert.Equal({"DI", "Bit", "4", "2", "OFF/ON"}, {DBRow(DI)(0)("DataMode"), DBRow(DI)(0)("DataType"), DBRow(DI)(0)("TagName"), CStr(DBRow(DI)(0)("Length")), DBRow(DI)(0)("UnitName")})
            Assert.Same(AI, DataLog.modTag.Taglist(AI.ID))
            Assert.NotNull(GridRow(DI))
            ' Save: pick the AI tag in the list, its panel shows its values, a new HH goes everywhere.
            Dim Msgs = ProgramFixture.OnUIMsg(Sub()
                                                  Dim F = DataLog.My.MyProject.Forms.frmTagEdit
                                                  ' Disposing the default instance makes My.Forms
                                                  ' build a new form, whose list then includes the
                                                  ' tags just added.
                                                  F.Dispose()
                                                  F = DataLog.My.MyProject.Forms.frmTagEdit
                                                  F.Show()
                                                  ' Selecting by the "index" column and then clicking
                                                  ' loads the chosen tag's panel with its values.
                                                  F.ListBox1.SelectedIndex = F.ListBox1.Items.Cast(Of DataRowView).ToList.FindIndex(Function(r) CStr(r("index")) = AI.ID)
                                                  ProgramFixture.Click(F.ListBox1)
                                                  Dim P As DataLog.UCTagAI = F.GroupBox1.Controls(0)
                                                  Assert.Equal({"3", "Int16", "80", "5"}, {P.txtTagName.Text, P.cbDataType.Text, P.txtHH.Text, P.txtLL.Text})
                                                  P.txtHH.Text = "90"
                                                  F.btnSave.PerformClick()
                                                  F.Close()
                                              End Sub)
            Assert.Equal({"儲存成功!"}, Msgs)
            Assert.Equal(90.0!, AI.HH)
            Assert.Equal("90", CStr(DBRow(AI)(0)("HH")))
            ' Grid column 6 shows HH, so the saved value must appear there without a reload.
            Assert.Equal("90", CStr(GridRow(AI).Cells(6).Value))
        Finally
            ProgramFixture.DeleteTag(AI)
            ProgramFixture.DeleteTag(DI)
        End Try
        ' After deletion the tag is gone from TagList, from modTag.Taglist and from the grid.
        Assert.Equal(0, DBRow(AI).Count)
        Assert.False(DataLog.modTag.Taglist.Contains(DI.ID))
        Assert.Null(GridRow(DI))
    End Sub

    <Fact>
    Public Sub TagEditSavesTheSelectedRowsTagAndListsThisDriversTagsOnly()
        Dim A = ProgramFixture.AddTag("設定甲", "AI", "5", HH:=80)
        Dim B = ProgramFixture.AddTag("設定乙", "DI", "6", AlarmMode:="")
        Dim OpenTagEdit = Function() As DataLog.frmTagEdit
                              ProgramFixture.Main.測點設定ToolStripMenuItem.PerformClick()
                              Return DataLog.My.MyProject.Forms.frmTagEdit
                          End Function
        Try
            ' B was added with no alarm mode picked. A is clicked, then the keyboard selects B (no
            ' click); B is saved, then an HH that is no number.
            Dim Msgs = ProgramFixture.OnUIMsg(Sub()
                                                  Dim F = OpenTagEdit()
                                                  Dim Items = F.ListBox1.Items.Cast(Of DataRowView).ToList
                                                  F.ListBox1.SelectedIndex = Items.FindIndex(Function(r) CStr(r("index")) = A.ID)
                                                  ProgramFixture.Click(F.ListBox1)
                                                  ' This changes the selection without a click, so the
                                                  ' panel stays the UCTagAI loaded for A. Saving still
                                                  ' writes the selected row, B: A keeps 80 and B gets
                                                  ' 90. The second save, with HH "x", adds the second
                                                  ' message.
                                                  F.ListBox1.SelectedIndex = Items.FindIndex(Function(r) CStr(r("index")) = B.ID)
                                                  Dim P As DataLog.UCTagAI = F.GroupBox1.Controls(0)
                                                  P.txtHH.Text = "90"
                                                  F.btnSave.PerformClick()
                                                  P.txtHH.Text = "x"
                                                  F.btnSave.PerformClick()
                                              End Sub)
            Assert.Equal(2, Msgs.Count)
            Assert.Equal("儲存成功!", Msgs(0))
            Assert.Equal({80.0!, 90.0!}, {A.HH, B.HH})
            ' After switching to ComRTU2, the tag list no longer offers A, which belongs to the
            ' other driver.
            Assert.Equal({"設定完成"}, PickDriver("ComRTU2"))
            Dim Listed As List(Of DataRowView) = Nothing
            ProgramFixture.OnUIMsg(Sub() Listed = OpenTagEdit().ListBox1.Items.Cast(Of DataRowView).ToList)
            Assert.DoesNotContain(Listed, Function(r) CStr(r("index")) = A.ID)
        Finally
            ' The driver is switched back before the tags are deleted, so the next test starts on
            ' ComRTU.
            PickDriver("ComRTU")
            ProgramFixture.DeleteTag(A)
            ProgramFixture.DeleteTag(B)
        End Try
    End Sub
End Class
