Imports System.Reflection

<Collection("Program")>
Public Class MainWindowTests
    <Fact>
    Public Sub ValueTypedIntoTheGridReachesTheTagAndItsAlarmCheck()
        Dim Tag = ProgramFixture.AddTag("手動值", "AI", "0", HH:=50, LL:=10, AlarmYN:=True)
        Try
            ProgramFixture.OnUI(Sub()
                                    Dim Grid = ProgramFixture.Main.dgvTagList
                                    Dim Row = Grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = Tag.ID)
                                    Row.Cells(10).Value = "75"
                                    Grid.CurrentCell = Row.Cells(10)
                                    Grid.BeginEdit(True)
                                    Grid.EndEdit()
                                End Sub)
            Assert.Equal("75", Tag.TagValue)
            Assert.Equal("HH", Tag.tmpAlarmStatus)
        Finally
            ProgramFixture.DeleteTag(Tag)
        End Try
    End Sub

    <Fact>
    Public Sub ClosingOrMinimizingHidesAndTheTrayIconShowsAgain()
        Dim Main = ProgramFixture.Main
        Dim DoubleClick As Action = Sub() GetType(NotifyIcon).GetMethod("OnMouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Main.NotifyIcon1, New Object() {New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)})
        ProgramFixture.OnUI(Sub() Main.Close())
        Assert.False(Main.Visible)
        Assert.False(Main.IsDisposed)
        ProgramFixture.OnUI(DoubleClick)
        Assert.True(Main.Visible)
        ' The window manager ignores a minimize that comes before it has mapped the window again.
        Assert.True(ProgramFixture.WaitFor(Function()
                                               ProgramFixture.OnUI(Sub() Main.WindowState = FormWindowState.Minimized)
                                               Return ProgramFixture.WaitFor(Function() Not Main.Visible, 1)
                                           End Function, 20))
        ' Under Mono a window hidden while minimized maps back minimized, so the tray can't show it
        ' again here; the other tests need the main window only through its handle.
    End Sub
End Class
