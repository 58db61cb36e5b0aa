''' <summary>
''' Covers data logging and the phone book through the running program's forms and modDataBase. The
''' first test marks a tag as logged and records midnight of 1 January of the current year directly.
''' It expects the tag's value in that year's 測點資料表. The second test checks cycle validation in
''' 測點記錄設定, the cycle saved both in DataTable and in ModDataTable, and that the tag joins TagStr.
''' The third test saves entry 30 of the phone book and reads it back on reopening.
''' </summary>
<Collection("Program")>
Public Class DataTests
    ''' <summary>
    ''' Fixed once for the class, so the recorded table and the queried table share one year even
    ''' across midnight.
    ''' </summary>
    Shared ReadOnly Y As Integer = Now.Year

    <Fact>
    Public Sub ClockRecordsLoggedTagValueInTheYearTable()
        Dim Tag = ProgramFixture.AddTag("記錄測點", "AI", "9000")
        Try
            ProgramFixture.SetLogged({Tag.ID}, True)
            ' The clock thread calls RecDataTable through NowTimeChange; minute 0 is in every cycle.
            ProgramFixture.OnUI(Sub()
                                    Tag.TagValue = "12.5"
                                    ' Calling RecDataTable directly, with a fixed time, avoids
                                    ' waiting for the clock and makes the RecDate string in the
                                    ' query exact.
                                    DataLog.modDataBase.RecDataTable(New Date(Y, 1, 1, 0, 0, 0))
                                End Sub)
            ' The column is named Tag, then the tag ID, then _RV. RecDate is matched as
            ' 'yyyy/01/01 00:00' text.
            Dim Rows = DataLog.modDataBase.Get_DataTableHis("select Tag" & Tag.ID & "_RV from 測點資料表" & Y & " where RecDate='" & Y & "/01/01 00:00'", Y)
            ' Assert.Single requires exactly one record at that time.
            Assert.Equal(12.5, CDbl(Assert.Single(Rows.Rows)(0)))
        Finally
            ProgramFixture.SetLogged({Tag.ID}, False)
            ProgramFixture.DeleteTag(Tag)
        End Try
    End Sub

    <Fact>
    Public Sub RecordSettingsCheckCycleRangeSaveCycleAndAddTagColumn()
        Dim Tag = ProgramFixture.AddTag("週期測點", "AI", "9001")
        Dim Status As New List(Of String)
        Try
            Dim Msgs = ProgramFixture.OnUIMsg(Sub()
                                                  ProgramFixture.Main.測點記錄設定ToolStripMenuItem.PerformClick()
                                                  Dim F = DataLog.My.MyProject.Forms.frmDataTableEdit
                                                  ' "0" and "60" fall outside 1 to 59 and each gets
                                                  ' the range message; only "5" is saved.
                                                  For Each Cycle In {"0", "60", "5"}
                                                      F.txtRecCycle.Text = Cycle
                                                      F.btnSetRecCycle.PerformClick()
                                                  Next
                                                  Dim Row = F.dgvTagList.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = Tag.ID)
                                                  Row.Cells(1).Value = True
                                                  F.btnTagSet.PerformClick()
                                                  ' Column 3 is read once after the save and once
                                                  ' after the rebuild, and both must be "OK".
                                                  Status.Add(Row.Cells(3).Value)
                                                  F.btnRebuildField.PerformClick()
                                                  Status.Add(Row.Cells(3).Value)
                                                  F.Close()
                                              End Sub)
            ' The last four texts come from three clicks (cycle 5, the tag save and the rebuild),
            ' so one of these clicks shows two boxes.
            Assert.Equal({"範圍只能1~59分!!", "範圍只能1~59分!!", "設定完成!", "重整完成!", "設定完成!", "重整完成!"}, Msgs)
            Assert.Equal({"OK", "OK"}, Status)
            ' The column reads back as a Long, so the expected value must be 5L to compare equal.
            Assert.Equal(5L, ProgramFixture.SysRows("select RecCycle from DataTable where ID=1").Rows(0)(0))
            ' DataTableList(0) is the in-memory copy of the ID=1 row.
            Assert.Equal(5, DataLog.ModDataTable.DataTableList(0).RecCycle)
            Assert.Contains(Tag.ID, Split(ProgramFixture.SysRows("select TagStr from DataTable where ID=1").Rows(0)(0), ","))
        Finally
            ' Both the row and the in-memory copy are reset, since the test checked each of them
            ' separately.
            DataLog.modDataBase.CommExcuteSys("update DataTable set RecCycle=1 where ID=1")
            DataLog.ModDataTable.DataTableList(0).RecCycle = 1
            ProgramFixture.SetLogged({Tag.ID}, False)
            ProgramFixture.DeleteTag(Tag)
        End Try
    End Sub

    <Fact>
    Public Sub PhoneBookLoadsAndSavesThroughTelList()
        Dim Loaded As New List(Of String)
        ' Each open records entry 30 as name|tel before any edit, so Loaded shows what the form
        ' loaded from TelList.
        Dim Open = Function(Edit As Boolean) ProgramFixture.OnUIMsg(
            Sub()
                ProgramFixture.Main.tsEditTelList.PerformClick()
                Dim F = Application.OpenForms.OfType(Of DataLog.frmEditTelList).First
                Loaded.Add(F.Controls("txtName30").Text & "|" & F.Controls("txtTel30").Text)
                If Edit Then
                    F.Controls("txtName30").Text = "王小明"
                    F.Controls("txtTel30").Text = "0987654321"
                    F.btnTelSet.PerformClick()
                End If
                F.Close()
            End Sub)
        Try
            Assert.Equal({"設定完成!"}, Open(True))
            ' TelList keeps 30 rows; entry 30 is the last one, and the form shows it as txtName30
            ' and txtTel30.
            Assert.Equal(30, ProgramFixture.SysRows("select * from TelList").Rows.Count)
            Assert.Equal("王小明|0987654321", String.Join("|", ProgramFixture.SysRows("select Name,Tel from TelList where ID=30").Rows(0).ItemArray))
            Open(False)
            ' The first open shows an empty entry and the second shows the saved pair, so the form
            ' reloads from the table.
            Assert.Equal({"|", "王小明|0987654321"}, Loaded)
        Finally
            ' The entry is blanked rather than deleted, so TelList keeps its 30 rows.
            DataLog.modDataBase.CommExcuteSys("update TelList set Name='',Tel='' where ID=30")
        End Try
    End Sub
End Class
