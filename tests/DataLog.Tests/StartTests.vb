Imports System.IO
Imports Mono.Data.Sqlite

<Collection("Program")>
Public Class StartTests
    <Fact>
    Public Sub StartLoadsSettingsAndShowsTheMainWindow()
        Dim Main = ProgramFixture.Main
        Assert.EndsWith("試用版", Main.Text)
        Assert.Equal("連線方式:ComRTU(COM1:9600,0,8,0)", Main.tsslblDriver.Text)
        Assert.Equal("簡訊模式:GSM簡訊機", Main.tssSMSType.Text)
        Assert.True(File.Exists(Path.Combine(Application.StartupPath, "His", Now.Year & ".mdb")))
        Assert.True(DataLog.modDataBase.Get_DataTableHis("select * from Events" & Now.Year & " where msg='系統狀態' and State='啟動'", Now.Year).Rows.Count >= 1)
    End Sub

    ''' <summary>
    ''' Runs the real exe twice from a copy of the program folder, through the runtime named DataLog
    ''' that stubs/run puts on PATH and on a screen of their own with a system tray: the first copy
    ''' starts and logs its start, the second ends at once and logs nothing, and the first ends with
    ''' exit code 0 when its 結束 is clicked.
    ''' </summary>
    <Fact>
    Public Sub SecondCopyEndsAtOnceAndTheFirstEndsBy結束()
        Dim Dir As String = Path.Combine(Path.GetTempPath, "DataLogCopy" & Process.GetCurrentProcess.Id)
        Directory.CreateDirectory(Dir)
        For Each F In Directory.GetFiles(Application.StartupPath).Where(Function(n) n.EndsWith(".exe") OrElse n.EndsWith(".dll") OrElse n.EndsWith(".sql") OrElse n.EndsWith(".mdb"))
            File.Copy(F, Path.Combine(Dir, Path.GetFileName(F)), True)
        Next
        Dim Screen = Process.Start(New ProcessStartInfo("Xvfb", "-displayfd 1 -screen 0 1280x800x24") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim Display As String = ":" & Screen.StandardOutput.ReadLine()
        ' A system tray on that screen docks the copy's tray icon, as on a desktop.
        Dim TrayStart As New ProcessStartInfo("trayer", "--SetDockType true") With {.UseShellExecute = False}
        TrayStart.EnvironmentVariables("DISPLAY") = Display
        Dim Tray = Process.Start(TrayStart)
        Dim First = StartCopy(Dir, Display)
        Try
            Dim His As String = Path.Combine(Dir, "His", Now.Year & ".mdb")
            Assert.True(ProgramFixture.WaitFor(Function() StartEvents(His) = 1, 60))
            Dim Second = StartCopy(Dir, Display)
            Assert.True(Second.WaitForExit(20000))
            Assert.False(First.HasExited)
            Assert.Equal(1, StartEvents(His))
            ' 結束 on the first copy's menu bar, clicked where it stands on the main window here; a
            ' menu bar in a window that is not yet active may take the first click to activate it.
            Dim Item As Rectangle = ProgramFixture.Main.結束ToolStripMenuItem1.Bounds
            Dim Click As New ProcessStartInfo("xdotool", String.Format("search --sync --onlyvisible --name ""DataLog V"" windowfocus %1 mousemove --window %1 {0} {1} click 1", Item.X + Item.Width \ 2, Item.Y + Item.Height \ 2)) With {.UseShellExecute = False}
            Click.EnvironmentVariables("DISPLAY") = Display
            For Attempt As Integer = 1 To 3
                Process.Start(Click).WaitForExit()
                If First.WaitForExit(5000) Then Exit For
            Next
            Assert.True(First.HasExited)
            Assert.Equal(0, First.ExitCode)
        Finally
            If Not First.HasExited Then First.Kill()
            First.WaitForExit()
            Tray.Kill()
            Screen.Kill()
            Directory.Delete(Dir, True)
        End Try
    End Sub

    Private Shared Function StartCopy(ByVal Dir As String, ByVal Display As String) As Process
        Dim Copy As New ProcessStartInfo("DataLog", "DataLog.exe") With {.WorkingDirectory = Dir, .UseShellExecute = False}
        Copy.EnvironmentVariables("DISPLAY") = Display
        Return Process.Start(Copy)
    End Function

    Private Shared Function StartEvents(ByVal His As String) As Integer
        Try
            Using Conn As New SqliteConnection("Data Source=" & His)
                Conn.Open()
                Using Cmd As New SqliteCommand("select count(*) from Events" & Now.Year & " where msg='系統狀態' and State='啟動'", Conn)
                    Return CInt(Cmd.ExecuteScalar())
                End Using
            End Using
        Catch ex As Exception
            Return -1
        End Try
    End Function
End Class
