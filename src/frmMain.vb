' Main window of a tag-monitoring program. It shows a grid of tags read through a driver, colours
' each row by its alarm state and reports driver and SMS status in a status strip. Load subscribes
' to the driver's connection, transmit and receive events, fills the grid from Taglist, hooks each
' tag's value and alarm events, starts background threads and then starts the driver. Driver and
' tag events may arrive off the UI thread, so the Set helpers and AlarmStatusChange marshal onto
' it with Invoke. Rows are matched to tags by the ID in column 0, and column 10 holds the live
' value.
Imports System.Threading

Public Class frmMain
    ''' <summary>
    ''' Load starts GetNowTimeThread and AlarmThread as background threads, so they do not keep the
    ''' process alive once it ends.
    ''' </summary>
    Dim GetTagThread As Thread
    Dim GetRemoteValueThread As Thread
    Dim AlarmThread As Thread
    Dim ChkPlayWavThread As Thread
    Dim GetNowTimeThread As Thread

    ''' <summary>
    ''' obj is late-bound, so any control or strip item with a BackColor property can be passed.
    ''' Invoke blocks the calling thread until the UI thread has applied the colour.
    ''' </summary>
    Public Sub SetBGColor(ByVal obj As Object, ByVal Color As Drawing.Color)
        ' InvokeRequired required compares the thread ID of the
        ' calling thread to the thread ID of the creating thread.
        ' If these threads are different, it returns true.
        If Me.InvokeRequired Then
            Dim d As New SetBGColorCB(AddressOf SetBGColor)
            Me.Invoke(d, New Object() {obj, Color})
        Else
            obj.BackColor = Color
        End If
    End Sub

    Public Delegate Sub SetBGColorCB(ByVal obj As Object, ByVal Color As Drawing.Color)


    ''' <summary>
    ''' Colours the tag's grid row: status "H" turns it red and an empty status turns it black. Any
    ''' other status leaves the colour as it was, and a tag with no row changes nothing. The search
    ''' is linear and stops at the first ID match in column 0.
    ''' </summary>
    Public Sub AlarmStatusChange(ByVal Alarm As clsTag)
        Dim k As Integer
        Dim row As Integer
        If Me.InvokeRequired Then
            Dim d As New AlarmStatusChangeCB(AddressOf AlarmStatusChange)
            Me.Invoke(d, New Object() {Alarm})
        Else
            Select Case Alarm.AlarmStatus
                Case "H"
                    For row = 0 To dgvTagList.RowCount - 1
                        If dgvTagList.Rows(row).Cells(0).Value = Alarm.ID Then
                            dgvTagList.Rows(row).DefaultCellStyle.ForeColor = Color.Red
                            Exit For
                        End If
                    Next
                Case ""
                    For k = 0 To dgvTagList.RowCount - 1
                        If dgvTagList.Rows(k).Cells(0).Value = Alarm.ID Then
                            dgvTagList.Rows(k).DefaultCellStyle.ForeColor = Color.Black
                            Exit For
                        End If
                    Next
            End Select
            dgvTagList.Invalidate()
        End If
    End Sub

    Public Delegate Sub AlarmStatusChangeCB(ByVal Alarm As clsTag)

    ''' <summary>
    ''' Uses the same marshalling pattern as SetBGColor, but assigns the late-bound Text property.
    ''' </summary>
    Private Sub SetText(ByVal obj As Object, ByVal Txt As String)
        ' InvokeRequired required compares the thread ID of the
        ' calling thread to the thread ID of the creating thread.
        ' If these threads are different, it returns true.
        If Me.InvokeRequired Then
            Dim d As New SetTextCB(AddressOf SetText)
            Me.Invoke(d, New Object() {obj, Txt})
        Else
            obj.text = Txt
        End If
    End Sub


    Public Delegate Sub SetTextCB(ByVal obj As Object, ByVal Txt As String)


    ''' <summary>
    ''' When called off the UI thread it re-invokes itself there, and any exception from that call
    ''' is discarded.
    ''' </summary>
    Public Sub ServerConn(ByVal LastTime As DateTime, ByVal ErrMsg As String)
        ' InvokeRequired required compares the thread ID of the
        ' calling thread to the thread ID of the creating thread.
        ' If these threads are different, it returns true.
        Try
            If Me.InvokeRequired Then
                Dim d As New ServerConnCB(AddressOf ServerConn)
                Me.Invoke(d, New Object() {LastTime, ErrMsg})
            End If
        Catch ex As Exception
        End Try
    End Sub

    Public Delegate Sub ServerConnCB(ByVal LastTime As DateTime, ByVal ErrMsg As String)

    ''' <summary>
    ''' The SMS is always sent on the UI thread. An exception from sending is logged as a 簡訊發送
    ''' event.
    ''' </summary>
    Public Sub SendSMsg(ByVal Msg As String, ByVal Tel As String)
        ' InvokeRequired required compares the thread ID of the
        ' calling thread to the thread ID of the creating thread.
        ' If these threads are different, it returns true.
        Try
            If Me.InvokeRequired Then
                Dim d As New SendCOMSMSMsgCB(AddressOf SendSMsg)
                Me.Invoke(d, New Object() {Msg, Tel})
            Else
                MySMS.SendAlarmMsg(Msg, Tel)
            End If
        Catch ex As Exception
            RecordEvents("簡訊發送", "發送失敗", ex.Message, "")
        End Try
    End Sub

    Public Delegate Sub SendCOMSMSMsgCB(ByVal Msg As String, ByVal Tel As String)

    
    ''' <summary>
    ''' Restores the hidden window, maximized, from the tray icon.
    ''' </summary>
    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        Me.WindowState = FormWindowState.Maximized
        Me.Show()
    End Sub

    ''' <summary>
    ''' Cancelling the close keeps the form and its threads alive. The window is only hidden until
    ''' the tray icon is double-clicked.
    ''' </summary>
    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        e.Cancel = True
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Minimizing also hides the window, so it leaves the taskbar and is reached only through the
    ''' tray icon.
    ''' </summary>
    Private Sub frmMain_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If Me.WindowState = FormWindowState.Minimized Then
            Me.Hide()
        End If
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set the title
        Me.Text = Me.Text & " V." & Application.ProductVersion & ":試用版"
        'Set Notify Icon TXT
        NotifyIcon1.Text = Me.Text
        tsslblDriver.Text = "連線方式:" & MyDriver.Name & "(" & MyDriver.Port & ":" & MyDriver.Connstr & ")"
        tssSMSType.Text = "簡訊模式:" & MySMS.Name

        'Add Handle
        AddHandler MyDriver.ConnStateChange, AddressOf DriverConnStateChange
        AddHandler MyDriver.TxEvent, AddressOf TxEvent
        AddHandler MyDriver.RxEvent, AddressOf RxEvent

        GetNowTimeThread = New Thread(AddressOf GetNowTime)
        GetNowTimeThread.IsBackground = True
        GetNowTimeThread.Start()

        ' The grid rows and each tag's handlers exist before the alarm thread and the driver
        ' start. Value and alarm events raised once polling begins therefore find their rows.
        InitialdgvTagList()
        AlarmThread = New Thread(AddressOf ChkAlarm)
        AlarmThread.IsBackground = True
        AlarmThread.Start()

        'Start Driver
        MyDriver.ServiceStart()


    End Sub
    ''' <summary>
    ''' Runs on whatever thread raises the driver's ConnStateChange, so it goes through the
    ''' marshalling helpers. It shows green with the connected label or red with the offline label,
    ''' and errors are discarded.
    ''' </summary>
    Public Sub DriverConnStateChange()
        Try
            If MyDriver.ConnState = True Then
                SetBGColor(tssConnState, Color.Green)
                SetText(tssConnState, "連線")
            Else
                SetBGColor(tssConnState, Color.Red)
                SetText(tssConnState, "離線")
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds one grid row per tag, reading Taglist by position from 1 to Count. Columns 0 to 10
    ''' hold ID, connection string, tag name, description, unit, data mode, HH, LL, data type,
    ''' length and value. Reusing the same array for every Rows.Add is fine because Add copies the
    ''' values into new cells.
    ''' </summary>
    Sub InitialdgvTagList()
        Dim nT As clsTag, nI As Short, nRowValues(10) As Object
        For nI = 1 To Taglist.Count
            nT = Taglist(nI)
            nRowValues(0) = Taglist(nI).ID
            nRowValues(1) = Taglist(nI).Connstr
            nRowValues(2) = Taglist(nI).TagName
            nRowValues(3) = Taglist(nI).DescName
            nRowValues(4) = Taglist(nI).UnitName
            nRowValues(5) = Taglist(nI).DataMode
            nRowValues(6) = Taglist(nI).HH
            nRowValues(7) = Taglist(nI).LL
            nRowValues(8) = Taglist(nI).DataType
            nRowValues(9) = Taglist(nI).length
            nRowValues(10) = Taglist(nI).TagValue
            dgvTagList.Rows.Add(nRowValues)

            AddHandler nT.TagValueChange, AddressOf ShowdgvTagList
            AddHandler nT.AlarmStatusChange, AddressOf AlarmStatusChange
        Next nI
    End Sub

    ''' <summary>
    ''' Handles a tag's TagValueChange by writing the new value into column 10 of the matching row
    ''' and refreshing the form. Exit Sub returns before GC.Collect, so that call runs only when no
    ''' row matched or an exception was caught.
    ''' </summary>
    Sub ShowdgvTagList(ByVal SelTag As clsTag)
        Dim row As Integer
        Try
            For row = 0 To dgvTagList.RowCount - 1
                If dgvTagList.Rows(row).Cells(0).Value = SelTag.ID Then
                    dgvTagList.Rows(row).Cells(10).Value = SelTag.TagValue
                    Me.Refresh()
                    Exit Sub
                End If
            Next

        Catch ex As Exception
        End Try
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Rewrites configuration columns 1 to 9 of the matching row after a tag is edited. Column 10,
    ''' the live value, is left untouched, and nothing happens when no row has the tag's ID.
    ''' </summary>
    Sub UpdateTagList(ByVal SelTag As clsTag)
        Dim row As Integer
        Try
            For row = 0 To dgvTagList.RowCount - 1
                If dgvTagList.Rows(row).Cells(0).Value = SelTag.ID Then
                    dgvTagList.Rows(row).Cells(1).Value = SelTag.ConnStr
                    dgvTagList.Rows(row).Cells(2).Value = SelTag.TagName
                    dgvTagList.Rows(row).Cells(3).Value = SelTag.DescName
                    dgvTagList.Rows(row).Cells(4).Value = SelTag.UnitName
                    dgvTagList.Rows(row).Cells(5).Value = SelTag.DataMode
                    dgvTagList.Rows(row).Cells(6).Value = SelTag.HH
                    dgvTagList.Rows(row).Cells(7).Value = SelTag.LL
                    dgvTagList.Rows(row).Cells(8).Value = SelTag.DataType
                    dgvTagList.Rows(row).Cells(9).Value = SelTag.Length
                    Me.Refresh()
                    Exit For
                End If
            Next

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Appends a row for a newly added tag in the same column order as InitialdgvTagList. It hooks
    ''' the tag's value handler and both alarm handlers, the same three that RemoveTagList detaches.
    ''' </summary>
    Sub NewTagList(ByVal SelTag As clsTag)
        Dim nRowValues(10) As Object

        Try
            nRowValues(0) = SelTag.ID
            nRowValues(1) = SelTag.ConnStr
            nRowValues(2) = SelTag.TagName
            nRowValues(3) = SelTag.DescName
            nRowValues(4) = SelTag.UnitName
            nRowValues(5) = SelTag.DataMode
            nRowValues(6) = SelTag.HH
            nRowValues(7) = SelTag.LL
            nRowValues(8) = SelTag.DataType
            nRowValues(9) = SelTag.Length
            nRowValues(10) = SelTag.TagValue

            dgvTagList.Rows.Add(nRowValues)
            AddHandler SelTag.TagValueChange, AddressOf ShowdgvTagList
            AddHandler SelTag.AlarmStatusChange, AddressOf AlarmStatusChange
            AddHandler SelTag.AlarmStatusChange, AddressOf ModAlarm.AlarmStatusChange
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' index is converted to a string and used as the Taglist key, so it must match the tag's key
    ''' rather than its position. Handlers are detached first so no later event touches the grid for
    ''' this tag. The row is then removed, followed by the tag's entries in Taglist and AllAlarm by
    ''' ID. A missing key throws inside the Try and the method does nothing.
    ''' </summary>
    Sub RemoveTagList(ByVal index As Integer)
        Dim k As Short, SelTag As clsTag
        Try
            SelTag = Taglist(CStr(index))
            RemoveHandler SelTag.TagValueChange, AddressOf ShowdgvTagList
            RemoveHandler SelTag.AlarmStatusChange, AddressOf AlarmStatusChange
            RemoveHandler SelTag.AlarmStatusChange, AddressOf ModAlarm.AlarmStatusChange

            'remove item from datagrid
            For k = 0 To dgvTagList.RowCount - 1
                If dgvTagList.Rows(k).Cells(0).Value = SelTag.ID Then
                    ' Exit For right after RemoveAt keeps the loop from reading past the shortened
                    ' row list.
                    dgvTagList.Rows.RemoveAt(k)
                    Me.Refresh()
                    Exit For
                End If
            Next
            'remove item from collection
            Taglist.Remove(SelTag.ID)
            AllAlarm.Remove(SelTag.ID)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub 結束ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 結束ToolStripMenuItem.Click, 結束ToolStripMenuItem1.Click
        ' Dispose removes the tray icon at once, and End then terminates the process without
        ' passing through the cancelled Closing handler.
        NotifyIcon1.Dispose()
        End
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Select Case MySMS.SMSType
            Case "GSM"

                ' Disposing the default form instance first makes the next reference create a
                ' fresh one, so Show opens a newly built form. The other menu handlers that open
                ' forms use the same pattern.
                frmAlarmGroupSet_GSM.Dispose()
                frmAlarmGroupSet_GSM.Show()
            Case "Send2BEM"
        End Select

    End Sub

    ''' <summary>
    ''' Hooks only AlarmStatusChange for each tag, reading Taglist by position from 1.
    ''' </summary>
    Sub InitialdgvAlarm()
        Dim nT As clsTag, nI As Short
        Try
            For nI = 1 To Taglist.Count
                nT = Taglist(nI)
                AddHandler nT.AlarmStatusChange, AddressOf AlarmStatusChange
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Acknowledges all alarms only when LoginName is non-empty; otherwise it shows a not-logged-in
    ''' message.
    ''' </summary>
    Private Sub btnAck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If LoginName <> "" Then
            ACK_AllAlarm()
        Else
            MsgBox("您還沒登入!")
        End If
    End Sub

    Private Sub 事件警報記錄報表ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 事件警報記錄報表ToolStripMenuItem.Click
        frmReport1.Dispose()
        frmReport1.Show()
    End Sub

    Private Sub 測點設定ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 測點設定ToolStripMenuItem.Click
        ' Picks the tag editor by driver type: DDE has its own editor, while Omron_FINSUDP and
        ' ComRTU share frmTagEdit. Other types open nothing.
        Select Case MyDriver.DriverType
            Case "DDE"
                frmTagEdit_DDE.Dispose()
                frmTagEdit_DDE.Show()
            Case "Omron_FINSUDP", "ComRTU"
                frmTagEdit.Dispose()
                frmTagEdit.Show()
        End Select
    End Sub

    ''' <summary>
    ''' Only edits to column 10 are written back. The value goes to the tag whose key is the row's
    ''' column 0 ID converted to a string, and a failed lookup or conversion is discarded.
    ''' </summary>
    Private Sub dgvTagList_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTagList.CellEndEdit
        Try
            If e.ColumnIndex = 10 Then
                Taglist(CStr(dgvTagList.Rows(e.RowIndex).Cells(0).Value)).Tagvalue = dgvTagList.Rows(e.RowIndex).Cells(10).Value
            End If
        Catch ex As Exception
        End Try
    End Sub


    Private Sub 連線設定ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 連線設定ToolStripMenuItem.Click
        frmDriverSet.Show()
    End Sub

    Private Sub 簡訊設定ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 簡訊設定ToolStripMenuItem.Click
        frmSMSSet.Show()
    End Sub

    ''' <summary>
    ''' DDE gets only an informational message. The other two driver types each open their own
    ''' command editor, built fresh.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Try
            Select Case MyDriver.DriverType
                Case "DDE"
                    MsgBox("連線使用DDE方式不需編輯通訊命令，只要編輯測點設定即可!")
                Case "Omron_FINSUDP"
                    frmCmdEdit_OmronUDP.Dispose()
                    frmCmdEdit_OmronUDP.Show()
                Case "ComRTU"
                    frmCmdEdit_ModbusRTU.Dispose()
                    frmCmdEdit_ModbusRTU.Show()
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The phone list editor opens only in GSM mode; Send2BEM mode shows a message instead.
    ''' </summary>
    Private Sub tsEditTelList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsEditTelList.Click
        Select Case MySMS.SMSType
            Case "Send2BEM"
                MsgBox("使用龍潭簡訊平台方式不需編輯電話!")
            Case "GSM"
                frmEditTelList.Dispose()
                frmEditTelList.Show()
        End Select
    End Sub

    Private Sub 測點記錄設定ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 測點記錄設定ToolStripMenuItem.Click

        frmDataTableEdit.Dispose()
        frmDataTableEdit.Show()
    End Sub

    ''' <summary>
    ''' Detaches only ConnStateChange; the TxEvent and RxEvent subscriptions made in Load stay
    ''' attached. Each AddHandler call adds another subscription, so keep calls to these two methods
    ''' paired or the handler runs once per subscription.
    ''' </summary>
    Public Sub RemoveHandlerMyDriver()
        'Remove Handle
        RemoveHandler MyDriver.ConnStateChange, AddressOf DriverConnStateChange
    End Sub
    Public Sub AddHandlerMyDriver()
        'Add Handle
        AddHandler MyDriver.ConnStateChange, AddressOf DriverConnStateChange
    End Sub


    ''' <summary>
    ''' Flashes the Tx indicator: it shows Tx on green, calls DelayTime(50) and then sets the
    ''' background to black. Each change is marshalled to the UI thread by the helpers.
    ''' </summary>
    Sub TxEvent()
        Try
            SetText(TXRXState, "Tx")
            SetBGColor(TXRXState, Color.Green)
            DelayTime(50)
            SetBGColor(TXRXState, Color.Black)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Shows Rx on red and calls DelayTime(1). The red stays until the next TxEvent sets the
    ''' indicator to green.
    ''' </summary>
    Sub RxEvent()
        Try
            SetText(TXRXState, "Rx")
            SetBGColor(TXRXState, Color.Red)
            DelayTime(1)
        Catch ex As Exception

        End Try
    End Sub



    Private Sub 歷史資料報表ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 歷史資料報表ToolStripMenuItem.Click
        frmHisReport.Dispose()
        frmHisReport.Show()
    End Sub
End Class
