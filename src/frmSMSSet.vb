''' <summary>
''' Lets the user pick an SMS mode from the SMSList table, edit its settings in a UCSMSSet control
''' and save them. Load and the combo's selection handler both look up the ISMS for the selected
''' SMSType and rebuild the control around it. The Set button reads that control's fields according
''' to the type, writes SMSList and SysSet, replaces MySMS, updates the main form's status text and
''' closes this form. tmpUC and SelSMS are the shared state: saving assumes both match the current
''' selection.
''' </summary>
Public Class frmSMSSet
    Dim tmpUC As UCSMSSet
    Dim SelSMS As ISMS
    Private Sub frmSMSSet_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Dim tmpDT As DataTable
            tmpDT = Get_DataTableSys("select * from SMSList order by id")
            cbSMSList.DataSource = tmpDT
            cbSMSList.DisplayMember = "Name"
            cbSMSList.ValueMember = "SMSType"
            ' Setting Text to the current mode's name selects the matching row, so SelectedValue
            ' holds that row's SMSType before the lookup.
            cbSMSList.Text = MySMS.Name
            SelSMS = SMSList(cbSMSList.SelectedValue)

            ' Clearing GroupBox1 only removes the old control, so it is disposed first.
            If tmpUC IsNot Nothing Then tmpUC.Dispose()
            tmpUC = New UCSMSSet() With {.Dock = DockStyle.Fill, .SelSMS = SelSMS}
            GroupBox1.Controls.Clear()
            GroupBox1.Controls.Add(tmpUC)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub cbSMSList_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbSMSList.SelectedIndexChanged
        Try

            ' Any error in this handler is ignored, so the previous control stays shown.
            SelSMS = SMSList(cbSMSList.SelectedValue)
            If tmpUC IsNot Nothing Then tmpUC.Dispose()
            tmpUC = New UCSMSSet() With {.Dock = DockStyle.Fill, .SelSMS = SelSMS}
            GroupBox1.Controls.Clear()
            GroupBox1.Controls.Add(tmpUC)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnSet_Click(sender As System.Object, e As System.EventArgs) Handles btnSet.Click
        Try
            ' For any other SMSType, the Port and Connstr already held by SelSMS are saved
            ' unchanged.
            Select Case cbSMSList.SelectedValue
                Case "GSM"
                    SelSMS.Port = tmpUC.cbPort.Text
                Case "Send2BEM"
                    SelSMS.Port = tmpUC.txtPort.Text
                    SelSMS.Connstr = tmpUC.txtConnstr.Text
                    DepEng = tmpUC.txtDep.Text
                    ' Doubling single quotes keeps the value inside the SQL literal, so O'Neil is
                    ' stored as O''Neil.
                    CommExcuteSys("update SysSet set DepEng='" & Replace(DepEng, "'", "''") & "'")
                    MsgBox("請同時更改程式資料夾中bemcfg.ini檔案項目:" & vbCrLf & _
                           "bmcServerIP:" & SelSMS.Connstr & vbCrLf & _
                           "bmcServerPort:" & SelSMS.Port & vbCrLf & _
                           "C:\Windows\System32\Drivers\etc\hosts檔案項目中有" & vbCrLf & _
                           SelSMS.Connstr & "     KE2610-BEM")
            End Select
            CommExcuteSys("update SMSList set Port='" & Replace(SelSMS.Port, "'", "''") & "',Connstr='" & Replace(SelSMS.Connstr, "'", "''") & "' where SMSType='" & Replace(SelSMS.SMSType, "'", "''") & "'")
            CommExcuteSys("update SysSet set SMSType='" & Replace(SelSMS.SMSType, "'", "''") & "'")
            MySMS = SelSMS
            frmMain.tssSMSType.Text = "簡訊模式:" & MySMS.Name
            MsgBox("設定成功!")
            Me.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Public Sub Save_BEMCFG(IP As String, Port As Short)
        Dim tmpStr As String
        Try
            tmpStr = "bmcServerName:KE2610-BEM" & vbCrLf & _
                     "bmcServerIP:" & IP & vbCrLf & _
                     "bmcServerPort:" & Port & vbCrLf & _
                     "EVENTCLASS:EBI_EVENT" & vbCrLf & _
                     "cmdLogFlag:on" & vbCrLf & _
                     "cmdLogDebug:on" & vbCrLf & _
                     "chkMsgStore:100" & vbCrLf

            ' False overwrites any existing bemcfg.ini instead of appending to it.
            My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\bemcfg.ini", tmpStr, False)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
End Class
