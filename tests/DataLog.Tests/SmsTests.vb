Imports System.IO

<Collection("Program")>
Public Class SmsTests
    <Fact>
    Public Sub QueuedMessageReachesTheModemDecodedAndIsLogged()
        Dim Text As String = "測試簡訊" & Now.Ticks Mod 100000
        DataLog.modSMS.MySMS.SendAlarmMsg(Text, "0912345678")
        Assert.True(ProgramFixture.WaitFor(Function() SmsCheck.Sent("+886912345678", Text), 30))
        Assert.True(ProgramFixture.WaitFor(Function() SmsCheck.Remarks("簡訊發送", "發送成功").Contains(Text & ",0912345678"), 10))
    End Sub

    ''' <summary>
    ''' A sender on a pty pair with nobody on the far end: AT+CGMI gets no answer, the step is
    ''' logged, and the queued message is tried again.
    ''' </summary>
    <Fact>
    Public Sub UnansweredModemLogsTheFailedStepAndRetries()
        Dim Dir As String = Path.Combine(Path.GetTempPath, "SmsMute" & Process.GetCurrentProcess.Id)
        Directory.CreateDirectory(Dir)
        Dim Pair = Process.Start(New ProcessStartInfo("socat", "pty,raw,echo=0,link=" & Dir & "/port pty,raw,echo=0,link=" & Dir & "/mute") With {.UseShellExecute = False})
        Try
            Assert.True(ProgramFixture.WaitFor(Function() File.Exists(Dir & "/port"), 5))
            Dim Text As String = "簡訊無回應" & Now.Ticks Mod 100000
            Dim Mute As New DataLog.clsComSMS With {.Port = Dir & "/port"}
            Mute.Initial()
            Mute.SendAlarmMsg(Text, "0912345678")
            Assert.True(ProgramFixture.WaitFor(Function() SmsCheck.Remarks("簡訊發送", "AT+CGMI失敗").Where(Function(r) r = Text & ",0912345678").Count >= 2, 30))
            Assert.False(SmsCheck.Sent("+886912345678", Text))
        Finally
            Pair.Kill()
            Directory.Delete(Dir, True)
        End Try
    End Sub
End Class

''' <summary>What the GSM modem stand-in logged, and the program's events, for the alarm, SMS and alarm group tests.</summary>
Friend Module SmsCheck
    Function Sent(ByVal Number As String, ByVal Text As String) As Boolean
        Dim Log As String = Path.Combine(Application.StartupPath, "sms.log")
        Return File.Exists(Log) AndAlso File.ReadAllLines(Log).Any(Function(l) l.Contains(vbTab & Number & vbTab) AndAlso l.Contains(Text))
    End Function

    Function Remarks(ByVal Msg As String, ByVal State As String) As List(Of String)
        Return DataLog.modDataBase.Get_DataTableHis("select * from Events" & Now.Year, Now.Year).Rows.Cast(Of DataRow).Where(Function(r) r("msg").ToString = Msg AndAlso r("State").ToString = State).Select(Function(r) r("remark").ToString).ToList
    End Function

    ''' <summary>Types a value into the tag's value column (10) of the main grid.</summary>
    Sub TypeValue(ByVal Tag As DataLog.clsTag, ByVal Value As String)
        ProgramFixture.OnUI(Sub()
                                Dim Grid = ProgramFixture.Main.dgvTagList
                                Dim Row = Grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = Tag.ID)
                                Row.Cells(10).Value = Value
                                Grid.CurrentCell = Row.Cells(10)
                                Grid.BeginEdit(True)
                                Grid.EndEdit()
                            End Sub)
    End Sub

    ''' <summary>Sets the number of TelList entry Index through 電話設定 (frmEditTelList).</summary>
    Sub SetTel(ByVal Index As Integer, ByVal Tel As String)
        ProgramFixture.OnUIMsg(Sub()
                                   ProgramFixture.Main.tsEditTelList.PerformClick()
                                   Dim F = Application.OpenForms.OfType(Of DataLog.frmEditTelList).First
                                   F.Controls("txtTel" & Index).Text = Tel
                                   F.btnTelSet.PerformClick()
                                   F.Close()
                               End Sub)
    End Sub
End Module
