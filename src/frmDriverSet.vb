''' <summary>
''' Lets the user pick the active driver from DriverList and edit its serial settings. On load and
''' whenever the combo selection changes, it looks up the chosen driver by name and, for a "ComRTU"
''' driver, shows a UCComPortSet panel bound to it. The Set button does one of two things. If the
''' current driver is still selected, it saves any changed settings and reconnects. Otherwise it
''' makes the selected driver the active one and restarts the service.
''' </summary>
Public Class frmDriverSet
    ''' <summary>
    ''' Late-bound so btnSet can read the panel's child controls by name; only assigned for "ComRTU"
    ''' drivers.
    ''' </summary>
    Dim tmpUC As Object
    Dim SelDriver As IDriver
    Private Sub frmDriverSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim i As Int16

            ' DriverList is read by one-based position here and by name below.
            For i = 1 To DriverList.Count
                cbDriverList.Items.Add(DriverList.Item(i).Name)
            Next
            cbDriverList.Text = MyDriver.Name
            SelDriver = DriverList.Item(cbDriverList.Text)

            Select Case SelDriver.DriverType
                Case "ComRTU"
                    tmpUC = New UCComPortSet With {.Dock = DockStyle.Fill, .SelDriver = SelDriver}
            End Select
            GroupBox1.Controls.Clear()
            GroupBox1.Controls.Add(tmpUC)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    Private Sub cbDriverList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDriverList.SelectedIndexChanged
        Try
            SelDriver = DriverList.Item(cbDriverList.Text)
            Select Case SelDriver.DriverType
                Case "ComRTU"
                    tmpUC = New UCComPortSet With {.Dock = DockStyle.Fill, .SelDriver = SelDriver}
            End Select
            GroupBox1.Controls.Clear()
            GroupBox1.Controls.Add(tmpUC)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet.Click
        Try
            Dim tmpconstr As String

            ' Built as baud,parity index,data bits,stop-bit index, e.g. "9600,0,8,0" when the
            ' first parity and stop-bit entries are chosen.
            tmpconstr = tmpUC.controls("cbBaudRate").Text & "," & tmpUC.controls("cbParity").Selectedindex & "," & tmpUC.controls("cbDataBits").Text & "," & tmpUC.controls("cbStopBits").Selectedindex

            If MyDriver Is SelDriver Then

                ' Nothing is written or reconnected unless at least one field differs.
                If SelDriver.Port <> tmpUC.controls("cbComPort").text Or SelDriver.Connstr <> tmpconstr Or SelDriver.TimeOut <> tmpUC.controls("txtTimeout").text Or SelDriver.PollTime <> tmpUC.controls("txtPollTime").text Then
                    '更新資料
                    SelDriver.Port = tmpUC.controls("cbComPort").text
                    SelDriver.Connstr = tmpconstr
                    SelDriver.TimeOut = tmpUC.controls("txtTimeout").text
                    SelDriver.PollTime = tmpUC.controls("txtPollTime").text
                    ' Quotes are doubled in the string fields; TimeOut and PollTime go in unquoted
                    ' as numbers.
                    CommExcuteSys("update DriverList set Port='" & Replace(SelDriver.Port, "'", "''") & "',Connstr='" & Replace(SelDriver.Connstr, "'", "''") & "',Timeout=" & SelDriver.TimeOut & ",PollTime=" & SelDriver.PollTime & " where Name='" & Replace(SelDriver.Name, "'", "''") & "'")
                    MyDriver.Connect()
                End If

            Else

                CommExcuteSys("update SysSet set DriverName='" & Replace(SelDriver.Name, "'", "''") & "'")
                ' The old driver stops and its handlers are removed before the swap; the new one
                ' starts only after frmMain is hooked to it.
                MyDriver.ServiceStop()
                frmMain.RemoveHandlerMyDriver()
                MyDriver = SelDriver
                frmMain.AddHandlerMyDriver()
                MyDriver.ServiceStart()

            End If
            MsgBox("設定完成")
            frmMain.tsslblDriver.Text = "連線方式:" & MyDriver.Name & "(" & MyDriver.Port & ":" & MyDriver.Connstr & ")"
            ' Reached only on success; after an error the form stays open.
            Me.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
   
End Class
