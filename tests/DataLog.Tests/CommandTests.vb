''' <summary>
''' Exercises 通訊命令編輯 (frmCmdEdit_ModbusRTU) through ProgramFixture.CmdEdit, which returns every
''' MsgBox text. It follows each change into both the CommandList table and the running driver
''' modSys.MyDriver. The first test fills up to the trial limit of two commands, edits one, checks
''' the Modbus request bytes, CRC and reply buffer the driver keeps, and in Finally deletes only
''' what it added. The second test shows that a command saved with no function picked gets function
''' code 01.
''' </summary>
<Collection("Program")>
Public Class CommandTests
    ''' <summary>
    ''' Ordering by [Index] makes Rows(0) the lowest index. The brackets keep the column name from
    ''' being read as a keyword.
    ''' </summary>
    Private Shared Function Rows() As DataTable
        Return ProgramFixture.SysRows("select * from CommandList order by [Index]")
    End Function

    ''' <summary>
    ''' First throws if no row has that index, which fails the calling test.
    ''' </summary>
    Private Shared Function CommandStr(ByVal Index As String) As String
        Return Rows.Rows.Cast(Of DataRow).First(Function(r) CStr(r("Index")) = Index)("CommandStr")
    End Function

    <Fact>
    Public Sub NewSaveDeleteReachCommandListAndTheRunningDriver()
        Dim Driver As DataLog.clsComRTU = DataLog.modSys.MyDriver
        Dim Added As New List(Of String)
        Try
            ' The trial takes 2 commands in all; the third gets the trial message.
            Do While Rows.Rows.Count < 2
                Assert.Equal({"新增完成!"}, ProgramFixture.CmdEdit(Sub(F)
                                                                  ProgramFixture.Fill(F, "測試命令", 4, 10, 3)
                                                                  F.btnNew.PerformClick()
                                                                  Added.Add(F.lblCmdID.Text)
                                                              End Sub))
            Loop
            Assert.Equal({"Demo版只能增加2筆命令~購買正式版才能無限增加"}, ProgramFixture.CmdEdit(Sub(F) F.btnNew.PerformClick()))
            Assert.Equal(2, Rows.Rows.Count)
            Dim Idx As String = Added(0)
            ' The row stores the request as hex bytes: slave 1, function 04, address 10 as 00,0A,
            ' and length 3 as 00,03.
            Assert.Equal("01,04,00,0A,00,03", CommandStr(Idx))
            Dim Sent() As Byte = Driver.CommandCollection(Idx)
            Assert.Equal(New Byte() {1, 4, 0, 10, 0, 3}, Sent.Take(6).ToArray)
            ' Only the first six bytes are compared directly; ChkCRC16 checks the CRC bytes that
            ' follow them.
            Assert.True(DataLog.modModbus.ChkCRC16(Sent))

            Assert.Equal({"儲存完成!"}, ProgramFixture.CmdEdit(Sub(F)
                                                              ProgramFixture.Pick(F, Idx)
                                                              Assert.Equal({"測試命令", "10", "3"}, {F.txtDescName.Text, F.txtAddress.Text, F.txtLength.Text})
                                                              F.txtSlaveID.Text = "16"
                                                              F.txtAddress.Text = "300"
                                                              F.txtLength.Text = "5"
                                                              F.btnSave.PerformClick()
                                                          End Sub))
            ' Slave 16 becomes 10, address 300 becomes 0x012C (01,2C), and length 5 becomes 00,05.
            Assert.Equal("10,04,01,2C,00,05", CommandStr(Idx))
            Assert.Equal(New Byte() {16, 4, 1, &H2C, 0, 5}, CType(Driver.CommandCollection(Idx), Byte()).Take(6).ToArray)
            ProgramFixture.CmdEdit(Sub(F)
                                       ProgramFixture.Pick(F, Idx)
                                       Assert.Equal({"16", "300"}, {F.txtSlaveID.Text, F.txtAddress.Text})
                                   End Sub)
            ' A reply for 5 registers needs 2 bytes each plus 5 framing bytes (slave, function,
            ' byte count and a 2-byte CRC), giving 15.
            Assert.Equal(5 * 2 + 5, Driver.ReceivedCollection(Idx).Length)
            ' Another driver picked in the combo: the command stays with the driver its row names.
            Assert.Equal({"儲存完成!"}, ProgramFixture.CmdEdit(Sub(F)
                                                              ProgramFixture.Pick(F, Idx)
                                                              F.cbDriverName.SelectedIndex = 1
                                                              F.txtLength.Text = "6"
                                                              F.btnSave.PerformClick()
                                                          End Sub))
            ' Byte 5 is the length's low byte, now 6, and it is found in MyDriver even though
            ' driver 1 was picked.
            Assert.Equal(6, CType(Driver.CommandCollection(Idx), Byte())(5))
            ' Saving the first of two commands keeps its reply buffer first, where ReadValue looks.
            Dim First As String = CStr(Rows.Rows(0)("Index"))
            Assert.Equal({"儲存完成!"}, ProgramFixture.CmdEdit(Sub(F)
                                                              ProgramFixture.Pick(F, First)
                                                              F.btnSave.PerformClick()
                                                          End Sub))
            ' Looking the buffer up by key and by 1-based position 1 must return the same array
            ' instance.
            Assert.Same(Driver.ReceivedCollection(First), Driver.ReceivedCollection(1))
        Finally
            ' Each added command is deleted through the form, which leaves the fixture's read
            ' command in place.
            For Each Idx In Added
                Assert.Equal({"刪除完成!"}, ProgramFixture.CmdEdit(Sub(F)
                                                                  ProgramFixture.Pick(F, Idx)
                                                                  F.btnDel.PerformClick()
                                                              End Sub))
            Next
        End Try
        For Each Idx In Added
            Assert.False(Rows.Rows.Cast(Of DataRow).Any(Function(r) CStr(r("Index")) = Idx))
            ' All three driver collections are keyed by the command index, so none of them may
            ' keep a deleted command.
            Assert.False(Driver.CommandCollection.Contains(Idx) OrElse Driver.ReceivedCollection.Contains(Idx) OrElse Driver.MyTagList.Contains(Idx))
        Next
    End Sub

    <Fact>
    Public Sub NewWithNoFunctionPickedTakesTheFirstFunction()
        Dim Idx As String = Nothing
        Assert.Equal({"新增完成!"}, ProgramFixture.CmdEdit(Sub(F)
                                                          F.txtDescName.Text = "預設命令"
                                                          F.txtSlaveID.Text = "1"
                                                          F.txtAddress.Text = "0"
                                                          F.txtLength.Text = "8"
                                                          F.btnNew.PerformClick()
                                                          Idx = F.lblCmdID.Text
                                                      End Sub))
        Try
            ' Function 01 is the first entry of cbFunction, which Fill reaches with SelectedIndex
            ' 0; address 0 and length 8 follow it.
            Assert.Equal("01,01,00,00,00,08", CommandStr(Idx))
        Finally
            ProgramFixture.CmdEdit(Sub(F)
                                       ProgramFixture.Pick(F, Idx)
                                       F.btnDel.PerformClick()
                                   End Sub)
        End Try
    End Sub
End Class
