Partial Public Class frmAlarmGroupSet_GSM
    ''' <summary>
    ''' Set each time a group is clicked in lbAlarmGroupList; the name, phone and alarm save
    ''' handlers all read its ID, so a group must be clicked before any of them is used.
    ''' </summary>
    Private SelAlarmGroup As clsAlarmGroup

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Phone entries are read before the lists are filled, and each row becomes one
            ' checkbox further down.
            Dim tmpData As DataTable = Get_DataTableSys("select ID,Name from TelList")
            ' AlarmGroupList and Taglist are indexed from 1 to Count, so the list boxes hold their
            ' items at index minus one.
            For i = 1 To AlarmGroupList.Count
                lbAlarmGroupList.Items.Add(AlarmGroupList(i).GroupName)
            Next
            ' Checked items show DescName in the list, and btnSMSSet_Click later reads their ID
            ' property to build the saved alarm string.
            clbAlarmList.DisplayMember = "DescName"
            clbAlarmList.ValueMember = "ID"
            For i = 1 To Taglist.Count
                clbAlarmList.Items.Add(Taglist(i))
            Next

            ' The flow panel ends up holding one checkbox per TelList row, in row order; the
            ' handlers below cast every control in it to CheckBox.
            For i = 0 To tmpData.Rows.Count - 1

                Dim TelChk As CheckBox = New CheckBox
                TelChk.Size = New Size(86, 20)
                With TelChk
                    ' The TelList ID in the name lets the click handler find the box by key.
                    .Name = "TelChk" & tmpData.Rows(i).Item("id")
                    .Text = tmpData.Rows(i).Item("Name")
                End With
                flpTelChk.Controls.Add(TelChk)
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnSendMsg_Click(sender As Object, e As EventArgs) Handles btnSendMsg.Click
        Try
            ' The text from txtCOMMsg goes to the number in txtCOMTel, and the message box shows
            ' once SendAlarmMsg returns without throwing.
            MySMS.SendAlarmMsg(txtCOMMsg.Text, txtCOMTel.Text)
            MsgBox("命令送出")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub lbAlarmGroupList_Click(sender As Object, e As EventArgs) Handles lbAlarmGroupList.Click
        Try
            Dim RC As CheckBox
            ' AlarmGroupList is 1-based and the list box is filled in the same order, hence the
            ' +1.
            SelAlarmGroup = AlarmGroupList(lbAlarmGroupList.SelectedIndex + 1)
            txtName.Text = SelAlarmGroup.GroupName

            ' Every phone box is cleared first, so boxes checked for the previously selected group
            ' do not carry over.
            For i = 0 To flpTelChk.Controls.Count - 1  '這段主要是初始化電話清單
                RC = flpTelChk.Controls(i)
                RC.Checked = False
            Next
            ' Index 0 is skipped. A lookup by a name with no matching box gives Nothing, and that
            ' entry is ignored.
            For i = 1 To SelAlarmGroup.SMSTelList.Length - 1 '這段主要是顯示目前選中的群組資料
                RC = flpTelChk.Controls("TelChk" & SelAlarmGroup.SMSTelList(i))
                If RC IsNot Nothing Then RC.Checked = True
            Next

            '------------------------------------------------------------------
            While clbAlarmList.CheckedIndices.Count > 0
                ' CheckedIndices shrinks after each uncheck, so the loop keeps clearing the first
                ' checked index until none remain.
                clbAlarmList.SetItemChecked(clbAlarmList.CheckedIndices(0), False)
            End While

            ' IndexOf compares each entry against the item objects added from Taglist at load.
            For i = 1 To SelAlarmGroup.tmpAlarmList.Count '這段主要是顯示目前選中的群組資料
                Try
                    ' IndexOf gives -1 for a tag not in the list, and SetItemChecked then throws;
                    ' the inner Catch skips only that tag.
                    clbAlarmList.SetItemChecked(clbAlarmList.Items.IndexOf(SelAlarmGroup.tmpAlarmList(i)), True)
                Catch ex As Exception
                End Try
            Next
            '------------------------------------------------------------------

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Only the alarm save and send buttons are toggled; the name and phone save buttons keep their
    ''' state.
    ''' </summary>
    Public Sub SetEnable(ByVal flag As Boolean)
        btnSMSSet.Enabled = flag
        btnSendMsg.Enabled = flag
    End Sub

    Private Sub btnSetName_Click(sender As Object, e As EventArgs) Handles btnSetName.Click
        Try
            ' The in-memory group is renamed before saving. The list box is then rebuilt from
            ' AlarmGroupList so it shows the new name, and the old index is reselected.
            SelAlarmGroup.GroupName = txtName.Text
            SaveAlarmGroupName(SelAlarmGroup.ID, txtName.Text, LoginName)
            Dim Sel As Integer = lbAlarmGroupList.SelectedIndex
            lbAlarmGroupList.Items.Clear()
            For i = 1 To AlarmGroupList.Count
                lbAlarmGroupList.Items.Add(AlarmGroupList(i).GroupName)
            Next
            lbAlarmGroupList.SelectedIndex = Sel
            MsgBox("名稱設定完成!", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnTelSet_Click(sender As Object, e As EventArgs) Handles btnTelSet.Click
        Dim sTmp As String
        Dim RC As CheckBox
        Try
            '此處針對選項做一下資料轉換，由true and False轉成選中的內容
            '把選中的欄位組合起來
            For i As Short = 0 To flpTelChk.Controls.Count - 1
                ' Mid from position 7 drops the six-character "TelChk" prefix, leaving only the
                ' TelList ID.
                RC = flpTelChk.Controls(i)
                If RC.Checked Then
                    ' Saves the TelList ID from the box's "TelChk" name with a leading comma, e.g.
                    ' IDs 1 and 3 give ",1,3"; the click handler finds the boxes by these names.
                    sTmp = sTmp & "," & Mid(RC.Name, 7)
                End If
            Next
            ' If no box is checked, sTmp is still Nothing when it is passed here.
            SaveAlarmGroupTel(SelAlarmGroup.ID, sTmp, LoginName)
            MsgBox("電話設定完成!", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnSMSSet_Click(sender As Object, e As EventArgs) Handles btnSMSSet.Click
        Try
            Dim sTmp As String
            ' Checked items are taken in list order, so the saved IDs follow Taglist order rather
            ' than the order they were clicked.
            For i As Short = 0 To clbAlarmList.CheckedItems.Count - 1
                '此處針對選項做一下資料轉換，由true and False轉成選中的內容
                '把選中的欄位組合起來
                If sTmp = "" Then
                    ' No leading comma here, e.g. IDs 5 and 9 give "5,9"; with nothing checked
                    ' sTmp stays Nothing.
                    sTmp = clbAlarmList.CheckedItems(i).ID
                Else
                    sTmp = sTmp + ("," & clbAlarmList.CheckedItems(i).ID)
                End If
            Next
            SaveAlarmGroupAlarm(SelAlarmGroup.ID, sTmp, LoginName)
            MsgBox("警報設定完成!", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
End Class
