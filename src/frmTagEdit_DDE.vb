' Edits the tags of the current driver, one row of the TagList table each. On load, the table is
' filled through a data adapter and shown in the list filtered by driver. Clicking a row binds
' that live tag object to the form and builds a DI or AI sub-control for it. Save, New and Delete
' write rows back through the adapter and then keep the tag object, the global tag list, the
' driver's name registry and the main form in step. The bound tag's value and alarm events redraw
' the value label.
Imports System.Data.OleDb
Public Class frmTagEdit_DDE
    Dim DA As OleDbDataAdapter
    Dim Comm As OleDbCommandBuilder
    Dim DT As New DataTable
    Dim tmpUCTagDI As UCTagDI_DDE
    Dim tmpUCTagAI As UCTagAI_DDE
    Public Delegate Sub ShowValueCB()
    ''' <summary>
    ''' Tag events can fire off the UI thread, so the call re-enters itself through Invoke and does
    ''' the label work on the UI thread. The alarm colour is red for "H", orange for "A" and lime
    ''' for any other status.
    ''' </summary>
    Public Sub ShowValue()
        Try
            If Me.InvokeRequired = True Then
                Dim tmpDelegate As New ShowValueCB(AddressOf ShowValue)
                Me.Invoke(tmpDelegate)
            Else
                lblTagValue.Text = SelTag.TagValue
                Select Case SelTag.AlarmStatus
                    Case "H"
                        lblAlarmState.BackColor = Color.Red
                    Case "A"
                        lblAlarmState.BackColor = Color.Orange
                    Case Else
                        lblAlarmState.BackColor = Color.Lime
                End Select
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Because the field is WithEvents, assigning a different tag moves the event hookup to that
    ''' tag, and assigning Nothing removes it.
    ''' </summary>
    Private WithEvents SelTag As clsTag
    ''' <summary>
    ''' Value changes and alarm status changes both lead to the same redraw.
    ''' </summary>
    Private Sub SelTag_TagValueChange(ByVal Tag As clsTag) Handles SelTag.TagValueChange, SelTag.AlarmStatusChange
        ShowValue()
    End Sub

    Private Sub frm_Disposed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Disposed
        ' Drops the hookup, so the tag no longer keeps or calls the closed form.
        SelTag = Nothing
    End Sub

    Private Sub ListBox1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ListBox1.Click
        Try
            Dim SelRow As DataRowView
            SelRow = ListBox1.SelectedItem
            ' Taglist is keyed by the row's index as a string, so the lookup converts it before
            ' indexing.
            SelTag = Taglist(CStr(SelRow.Item("index")))
            txtTagName.Text = SelTag.TagName
            cbDataMode.Text = SelTag.DataMode
            txtDescName.Text = SelTag.DescName
            txtAlarmDelayTime.Text = SelTag.AlarmDelayTime
            chkAlarmYN.Checked = SelTag.AlarmYN
            chkSMSYN.Checked = SelTag.SMSYN
            ' SelTag must already be set here, because ShowUC passes it to the new sub-control.
            ShowUC()
            ShowValue()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

        Try


            ' The command builder derives the insert, update and delete commands from this select,
            ' so later DA.Update calls can write back the rows changed in DT.
            DA = New OleDbDataAdapter("select * from TagList order by [Index]", SysDBConnStr)
            Comm = New OleDbCommandBuilder(DA)

            DA.Fill(DT)
            ' The list shows this driver's tags only.
            DT.DefaultView.RowFilter = "DriverID=" & MyDriver.ID
            ListBox1.DataSource = DT
            ListBox1.DisplayMember = "DescName"
            ListBox1.ValueMember = "index"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Try
            ' Arrow keys change the selection without a click, so the tag is taken from the
            ' selected row.
            SelTag = Taglist(CStr(CType(ListBox1.SelectedItem, DataRowView).Item("index")))
            ' The duplicate check runs only when the name changed, so saving a tag under its own
            ' name passes. Doubling quotes keeps the name literal; for example, A'B is queried as
            ' 'A''B'.
            If SelTag.TagName <> txtTagName.Text Then
                Dim DV As DataView
                DV = Get_DataTableSys("select TagName from TagList where TagName='" & txtTagName.Text.Replace("'", "''") & "'").DefaultView
                If DV.Count > 0 Then
                    MsgBox("TagName:" & txtTagName.Text & "已經定義過不可重複!")
                    Exit Sub
                End If
            End If

            Dim tmpR As DataRow = CType(ListBox1.SelectedItem, DataRowView).Row
            tmpR("ConnStr") = ""
            tmpR("DescName") = txtDescName.Text
            tmpR("AlarmYN") = chkAlarmYN.Checked
            tmpR("SMSYN") = chkSMSYN.Checked
            tmpR("AlarmDelayTime") = txtAlarmDelayTime.Text
            tmpR("DataMode") = cbDataMode.Text
            tmpR("TagName") = txtTagName.Text
            tmpR("Length") = 0
            tmpR("DataType") = "Str"

            ' For DI, the alarm mode is stored as HH = LL, with 0 for ON and 1 for OFF. Any other
            ' mode text leaves HH and LL at their previous values.
            Select Case cbDataMode.Text
                Case "DI"
                    Select Case tmpUCTagDI.cbAlarmMode.Text
                        Case "ON"
                            tmpR("HH") = 0
                            tmpR("LL") = 0
                        Case "OFF"
                            tmpR("HH") = 1
                            tmpR("LL") = 1
                    End Select
                    tmpR("Unit") = 1
                    ' The two state names are joined as OFF/ON, for example "Stop/Run".
                    tmpR("UnitName") = tmpUCTagDI.txtOFFUnitName.Text & "/" & tmpUCTagDI.txtONUnitName.Text
                    tmpR("strdecimal") = "0"
                Case "AI"
                    tmpR("HH") = tmpUCTagAI.txtHH.Text
                    tmpR("LL") = tmpUCTagAI.txtLL.Text
                    tmpR("Unit") = tmpUCTagAI.txtUnit.Text
                    tmpR("UnitName") = tmpUCTagAI.txtUnitName.Text
                    tmpR("strdecimal") = tmpUCTagAI.txtStrdecimal.Text
            End Select
            ' The row is written to the database before the in-memory tag changes. A failed update
            ' therefore jumps to the catch block with the tag untouched.
            DA.Update(DT)
            ' The old name is unregistered while SelTag still holds it. It is then re-registered
            ' under the new name once the fields are copied.
            MyDriver.Remove_TagName(SelTag.ID, SelTag.TagName)
            SelTag.ConnStr = tmpR("ConnStr")
            SelTag.TagName = tmpR("TagName")
            SelTag.AlarmYN = tmpR("AlarmYN")
            SelTag.SMSYN = tmpR("SMSYN")
            SelTag.HH = tmpR("HH")
            SelTag.LL = tmpR("LL")
            SelTag.AlarmDelayTime = tmpR("AlarmDelayTime")
            SelTag.DescName = tmpR("DescName")
            SelTag.UnitName = tmpR("UnitName").ToString
            SelTag.DataMode = tmpR("DataMode")
            SelTag.DataType = tmpR("DataType")
            SelTag.strdecimal = tmpR("strdecimal").ToString
            SelTag.Length = tmpR("Length")
            SelTag.Unit = tmpR("Unit")
            MyDriver.Add_TagName(SelTag.ID, SelTag.TagName)
            ' The alarm state is re-evaluated against the new HH, LL and alarm settings.
            SelTag.ChkAlarm()
            frmMain.UpdateTagList(SelTag)
            MsgBox("儲存成功!")

        Catch ex As Exception
            ' Undoes every uncommitted edit in DT, so the list shows the stored values again.
            DT.RejectChanges()
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' The duplicate check here runs on every name, because a new row has no name of its own to
    ''' match.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNew.Click

        Dim tmpTag As New clsTag

        Try
            Dim DV As DataView
            DV = Get_DataTableSys("select TagName from TagList where TagName='" & txtTagName.Text.Replace("'", "''") & "'").DefaultView
            If DV.Count > 0 Then
                MsgBox("TagName:" & txtTagName.Text & "已經定義過不可重複!")
                Exit Sub
            End If

            Dim tmpR As DataRow
            tmpR = DT.NewRow
            tmpR("DriverID") = MyDriver.ID
            tmpR("ConnStr") = ""
            tmpR("DescName") = txtDescName.Text
            tmpR("AlarmYN") = chkAlarmYN.Checked
            tmpR("SMSYN") = chkSMSYN.Checked
            tmpR("AlarmDelayTime") = txtAlarmDelayTime.Text
            tmpR("DataMode") = cbDataMode.Text
            tmpR("TagName") = txtTagName.Text
            tmpR("Length") = 0
            tmpR("DataType") = "Str"

            Select Case cbDataMode.Text
                Case "DI"
                    Select Case tmpUCTagDI.cbAlarmMode.Text
                        Case "ON"
                            tmpR("HH") = 0
                            tmpR("LL") = 0
                        ' Any mode other than ON is stored as 1 here, including an empty
                        ' selection.
                        Case Else
                            tmpR("HH") = 1
                            tmpR("LL") = 1
                    End Select
                    tmpR("Unit") = 1
                    tmpR("UnitName") = tmpUCTagDI.txtOFFUnitName.Text & "/" & tmpUCTagDI.txtONUnitName.Text
                    tmpR("strdecimal") = "0"
                Case "AI"
                    tmpR("HH") = tmpUCTagAI.txtHH.Text
                    tmpR("LL") = tmpUCTagAI.txtLL.Text
                    tmpR("Unit") = tmpUCTagAI.txtUnit.Text
                    tmpR("UnitName") = tmpUCTagAI.txtUnitName.Text
                    tmpR("strdecimal") = tmpUCTagAI.txtStrdecimal.Text
            End Select
            DT.Rows.Add(tmpR)
            ' After the insert, DT is reloaded into a fresh table so the rows carry the index the
            ' database assigned. The driver filter must then be set again on the new view.
            DA.Update(DT)
            DT = New DataTable
            DA.Fill(DT)
            DT.DefaultView.RowFilter = "DriverID=" & MyDriver.ID
            ' The ID is taken from the last row of the reloaded table, which the ORDER BY on
            ' [Index] puts last. This gives the new tag's index when it received the highest one.
            tmpTag.ID = DT.Rows(DT.Rows.Count - 1)("index")
            tmpTag.ConnStr = tmpR("ConnStr")
            tmpTag.TagName = tmpR("TagName")
            tmpTag.AlarmYN = tmpR("AlarmYN")
            tmpTag.SMSYN = tmpR("SMSYN")
            tmpTag.HH = tmpR("HH")
            tmpTag.LL = tmpR("LL")
            tmpTag.AlarmDelayTime = tmpR("AlarmDelayTime")
            tmpTag.DescName = tmpR("DescName")
            tmpTag.UnitName = tmpR("UnitName").ToString
            tmpTag.DataMode = tmpR("DataMode")
            tmpTag.DataType = tmpR("DataType")
            tmpTag.strdecimal = tmpR("strdecimal").ToString
            tmpTag.Length = tmpR("Length")
            tmpTag.Unit = tmpR("Unit")
            SelTag = tmpTag
            ' The tag is added to Taglist under its ID, the same key that ListBox1_Click looks up.
            Taglist.Add(tmpTag, tmpTag.ID)
            MyDriver.Add_TagName(tmpTag.ID, tmpTag.TagName)
            ListBox1.DataSource = DT
            ListBox1.DisplayMember = "DescName"
            ListBox1.ValueMember = "index"
            ' Selects the last entry of the filtered view, which under the same ordering is the
            ' new tag.
            ListBox1.SelectedIndex = DT.DefaultView.Count - 1
            frmMain.NewTagList(tmpTag)
            MsgBox("新增完成!")
        Catch ex As Exception
            DT.RejectChanges()
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' The tag is unhooked from the main form and the driver registry before the database row is
    ''' deleted.
    ''' </summary>
    Private Sub btnDel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDel.Click
        Try
            Dim SelRow As DataRow = CType(ListBox1.SelectedItem, DataRowView).Row
            SelTag = Taglist(CStr(SelRow.Item("index")))
            frmMain.RemoveTagList(SelRow.Item("index"))
            MyDriver.Remove_TagName(SelTag.ID, SelTag.TagName)

            CommExcuteSys("delete from Taglist where [index]=" & SelRow.Item("index"))
            ' Rows.Remove drops the row from DT without marking it deleted, so the list refreshes.
            ' The delete itself is done by the command above.
            DT.Rows.Remove(CType(ListBox1.SelectedItem, DataRowView).Row)
            DA.Update(DT)
            MsgBox("刪除完成!")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub cbDataMode_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cbDataMode.Click

    End Sub

    Private Sub cbDataMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbDataMode.SelectedIndexChanged
        ShowUC()
    End Sub

    ''' <summary>
    ''' Only one sub-control sits in the group box at a time. The previous control of the same kind
    ''' is disposed before a new one is created, so each mode switch or row click gives the fields a
    ''' fresh control for SelTag. A data mode other than DI or AI leaves the current control in
    ''' place.
    ''' </summary>
    Public Sub ShowUC()
        Try
            Select Case cbDataMode.Text
                Case "DI"
                    If tmpUCTagDI IsNot Nothing Then tmpUCTagDI.Dispose()
                    tmpUCTagDI = New UCTagDI_DDE With {.Dock = DockStyle.Fill, .SelTag = SelTag}
                    GroupBox1.Controls.Clear()
                    GroupBox1.Controls.Add(tmpUCTagDI)
                Case "AI"
                    If tmpUCTagAI IsNot Nothing Then tmpUCTagAI.Dispose()
                    tmpUCTagAI = New UCTagAI_DDE With {.Dock = DockStyle.Fill, .SelTag = SelTag}
                    GroupBox1.Controls.Clear()
                    GroupBox1.Controls.Add(tmpUCTagAI)
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cbDataMode_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbDataMode.SelectedValueChanged

    End Sub
End Class
