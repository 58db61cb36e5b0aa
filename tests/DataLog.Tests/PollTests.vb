Imports System.IO

<Collection("Program")>
Public Class PollTests
    ''' <summary>
    ''' Lines of register=value written to this file are what the polled device returns; the first
    ''' test changes them and watches the tags follow.
    ''' </summary>
    Shared ReadOnly RegFile As String = Path.Combine(Application.StartupPath, "registers.txt")

    Private Shared Function Status() As String
        Dim S As String = Nothing
        ' The status text and the back color's name are joined with "/" and read on the UI thread.
        ProgramFixture.OnUI(Sub() S = ProgramFixture.Main.tssConnState.Text & "/" & ProgramFixture.Main.tssConnState.BackColor.Name)
        Return S
    End Function

    ''' <summary>
    ''' Tags on the fixture's command (03, registers 0 to 9) take the registers the device holds; a
    ''' command for more registers than a device serves gets no valid reply and the status bar
    ''' turns 離線.
    ''' </summary>
    <Fact>
    Public Sub RegistersReachTheTagsAndTheGridAndASilentDeviceShowsOffline()
        ' The file is written before the tags are added, so the first poll already returns these
        ' values.
        File.WriteAllLines(RegFile, {"7=1234", "8=5"})
        Dim AI As DataLog.clsTag = Nothing, DI As DataLog.clsTag = Nothing, Idx As String = Nothing
        Try
            AI = ProgramFixture.AddTag("輪詢類比", "AI", "7")
            ' Register 8 holds 5, binary 101, so bit 2 is set and the DI shows "1". Later writing
            ' 8=0 clears that bit, giving "0".
            DI = ProgramFixture.AddTag("輪詢數位", "DI", "8", Bit:=2)
            Dim Cell = Function(T As DataLog.clsTag)
                           Dim V As Object = Nothing
                           ProgramFixture.OnUI(Sub() V = ProgramFixture.Main.dgvTagList.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = T.ID).Cells(10).Value)
                           Return CStr(V)
                       End Function
            ' Cell reads column 10, the value column of the tag's grid row.
            Assert.True(ProgramFixture.WaitFor(Function() Cell(AI) = "1234" AndAlso Cell(DI) = "1", 10))
            Assert.Equal("連線/Green", Status)
            Assert.True(ProgramFixture.WaitFor(Function() ProgramFixture.Main.TXRXState.Text = "Rx", 5))
            File.WriteAllLines(RegFile, {"7=4321", "8=0"})
            Assert.True(ProgramFixture.WaitFor(Function() AI.TagValue = "4321" AndAlso DI.TagValue = "0" AndAlso Cell(AI) = "4321", 10))
            Assert.Equal({"新增完成!"}, ProgramFixture.CmdEdit(Sub(F)
                                                 ' Function 03 for 200 registers from 0 goes beyond
                                                 ' what the device serves, so no valid reply comes
                                                 ' and the status turns 離線/Red.
                                                 ProgramFixture.Fill(F, "輪詢過長", 3, 0, 200)
                                                 F.btnNew.PerformClick()
                                                 Idx = F.lblCmdID.Text
                                             End Sub))
            Assert.True(ProgramFixture.WaitFor(Function() Status() = "離線/Red", 10))
        Finally
            ' Each cleanup step is guarded because an earlier failure can leave AI, DI or Idx
            ' unset.
            If AI IsNot Nothing Then ProgramFixture.DeleteTag(AI)
            If DI IsNot Nothing Then ProgramFixture.DeleteTag(DI)
            If Idx IsNot Nothing Then ProgramFixture.CmdEdit(Sub(F)
                                                  ProgramFixture.Pick(F, Idx)
                                                  F.btnDel.PerformClick()
                                              End Sub)
            File.Delete(RegFile)
        End Try
    End Sub

    ''' <summary>
    ''' Decodes a register reply through clsComRTU.GetTagValue: Regs are the registers from the
    ''' command's start address 100, Offset the tag's address past it.
    ''' </summary>
    <Theory>
    <InlineData("Int16", "FFFE", 0, 1, "0", "-2")>
    <InlineData("UInt32", "0001,0002", 0, 1, "0", "65538")>
    <InlineData("UInt16", "0000,04D2", 1, 10, "0.0", "123.4")>
    <InlineData("Float", "0000,3FC0", 0, 1, "0.00", "1.50")>
    <InlineData("Float", "0000,0000,0000,3FC0", 2, 1, "0.00", "1.50")>
    <InlineData("Float Inverse", "3FC0,0000", 0, 1, "0.00", "1.50")>
    Public Sub GetTagValueDecodesEachDataType(ByVal DataType As String, ByVal Regs As String, ByVal Offset As Integer, ByVal Unit As Single, ByVal Dec As String, ByVal Expected As String)
        ' TagName holds the register address, 100 plus Offset. In the UInt16 row, register 101 is
        ' 04D2, that is 1234, and dividing by Unit 10 with format "0.0" gives 123.4.
        Dim Tag As New DataLog.clsTag With {.ID = "1", .TagName = 100 + Offset, .DataType = DataType, .Unit = Unit, .strdecimal = Dec}
        ' Int16 FFFE is -2; UInt32 0001,0002 is 1*65536+2 = 65538 with the high word first. Float
        ' takes 0000,3FC0 low word first and Float Inverse takes 3FC0,0000 high word first, both
        ' reading 0x3FC00000 = 1.5.
        Assert.Equal(Expected, Decode(Regs, Tag))
    End Sub

    Private Shared Function Decode(ByVal Regs As String, ByVal Tag As DataLog.clsTag) As String
        Dim Words() As String = Regs.Split(","c)
        Dim Driver As New DataLog.clsComRTU
        ' The start address 100 is 64 in hex. The register count is written as two hex digits, so
        ' four words give "04".
        Driver.Add_Command("7", "01,03,00,64,00," & Hex(Words.Length).PadLeft(2, "0"c))
        ' The reply buffer created by Add_Command is filled in place, so GetTagValue reads these
        ' bytes.
        Dim Reply() As Byte = Driver.ReceivedCollection("7")
        ' The header is slave 1, function 3 and a byte count of 2 per register. Each word then
        ' follows, high byte first, from index 3.
        Reply(0) = 1 : Reply(1) = 3 : Reply(2) = Words.Length * 2
        For i As Integer = 0 To Words.Length - 1
            Reply(3 + i * 2) = Convert.ToByte(Words(i).Substring(0, 2), 16)
            Reply(4 + i * 2) = Convert.ToByte(Words(i).Substring(2, 2), 16)
        Next
        ' MyTagList is keyed by the command index, so the tag is decoded against command "7".
        Driver.MyTagList("7").Add(Tag, Tag.ID)
        ' The driver holds only command "7", added above, so the 1 passed here can refer to
        ' nothing else.
        Driver.GetTagValue(1)
        Return Tag.TagValue
    End Function
End Class
