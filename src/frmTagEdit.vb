''' <summary>
''' Edits this driver's tag records in the TagList table: DT holds the filled rows, and the list box
''' shows DT filtered to MyDriver.ID. Clicking a row looks up its clsTag in Taglist by index and
''' copies it into the controls, and ShowUC builds the DI or AI panel that save and new then read.
''' Save, new and delete change DT or the database, then update the clsTag, frmMain and the driver's
''' tag registrations. SelTag is held WithEvents, so its alarm and value events refresh the labels
''' through the Invoke-aware setters.
''' </summary>
Public Class frmTagEdit
    Dim DA As OleDb.OleDbDataAdapter
    ''' <summary>
    ''' The command builder derives the INSERT, UPDATE and DELETE commands from DA's SELECT, so
    ''' DA.Update(DT) can write changes back; it must exist before any Update.
    ''' </summary>
    Dim Comm As OleDb.OleDbCommandBuilder
    Dim DT As New DataTable

    ''' <summary>
    ''' These panels are built by ShowUC, and save and new read their fields. If the mode is DI or
    ''' AI but the matching panel was never built, the access throws and the handler's Catch shows
    ''' the message.
    ''' </summary>
    Dim tmpUCTagDI As UCTagDI
    Dim tmpUCTagAI As UCTagAI

    ''' <summary>
    ''' Assigning this field moves the AlarmStatusChange and TagValueChange handlers to the new tag,
    ''' so only the tag last selected or saved drives the labels.
    ''' </summary>
    Private WithEvents SelTag As clsTag

    Delegate Sub SetBGColorCB(ByVal obj As Object, ByVal Color As System.Drawing.Color)

    ''' <summary>
    ''' When called from a thread other than the form's, it re-invokes itself on the UI thread
    ''' through the delegate. The property is late-bound on Object, so any control with BackColor
    ''' works.
    ''' </summary>
    Sub SetBGColor(ByVal obj As Object, ByVal Color As System.Drawing.Color)
        If Me.InvokeRequired Then
            Dim A As New SetBGColorCB(AddressOf SetBGColor)
            Me.Invoke(A, New Object() {obj, Color})
        Else
            obj.BackColor = Color
        End If
    End Sub

    Delegate Sub SetTextCB(ByVal obj As Object, ByVal Txt As String)

    Private Sub SetText(ByVal obj As Object, ByVal Txt As String)
        If Me.InvokeRequired Then
            Dim A As New SetTextCB(AddressOf SetText)
            Me.Invoke(A, New Object() {obj, Txt})
        Else
            obj.text = Txt
        End If
    End Sub

    Private Sub ListBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.Click
        Try

            Dim tmpDataRow As DataRowView
            tmpDataRow = ListBox1.SelectedItem
            ' Taglist is keyed by the row's index as a string, the same key btnNew_Click uses when
            ' it adds a tag.
            SelTag = Taglist.Item(CStr(tmpDataRow("index")))
            lblTagValue.Text = SelTag.TagValue

            ' Only "H" and "" change the colour; any other status leaves the previous tag's colour
            ' showing.
            Select Case SelTag.AlarmStatus
                Case "H"
                    lblAlarmState.BackColor = Drawing.Color.Red
                Case ""
                    lblAlarmState.BackColor = Drawing.Color.Green
            End Select


            cbDataMode.Text = SelTag.DataMode
            txtDescName.Text = SelTag.DescName
            txtAlarmDelayTime.Text = SelTag.AlarmDelayTime
            chkAlarmYN.Checked = SelTag.AlarmYN
            chkSMSYN.Checked = SelTag.SMSYN

            lblTagID.Text = SelTag.ID
            ' ShowUC must run after SelTag is set, because each new panel receives SelTag.
            ShowUC()

            ' ConnStr is converted to the type of the index column, so SelectedValue compares like
            ' with like and finds the matching command. Any failure here or above is swallowed,
            ' leaving the controls partly filled.
            cbCmdList.SelectedValue = Convert.ChangeType(SelTag.ConnStr, CType(cbCmdList.DataSource, DataTable).Columns("index").DataType)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The command list holds this driver's commands only; its index is what a tag stores
            ' as ConnStr.
            cbCmdList.DataSource = Get_DataTableSys("select * from CommandList where DriverID='" & MyDriver.ID & "' order by [Index]")
            cbCmdList.ValueMember = "index"
            cbCmdList.DisplayMember = "DescName"
            DA = New OleDb.OleDbDataAdapter("select * from TagList order by [Index]", SysDBConnStr)
            Comm = New OleDb.OleDbCommandBuilder(DA)


            DA.Fill(DT)
            ' DT keeps every driver's rows; the list shows this driver's tags only.
            DT.DefaultView.RowFilter = "DriverID=" & MyDriver.ID
            ListBox1.DataSource = DT
            ListBox1.DisplayMember = "DescName"
            ListBox1.ValueMember = "index"


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            Dim tmpdatarow As DataRow = CType(ListBox1.SelectedItem, DataRowView).Row
            ' The selection can change without a click (keyboard, or after 新增), so the tag is
            ' taken from the selected row.
            SelTag = Taglist.Item(CStr(tmpdatarow("index")))
            ' Edits go into the bound DataRow first; DA.Update below writes them, and the clsTag
            ' is copied from the row afterwards.
            tmpdatarow("ConnStr") = cbCmdList.SelectedValue
            tmpdatarow("DescName") = txtDescName.Text
            tmpdatarow("AlarmYN") = chkAlarmYN.Checked
            tmpdatarow("SMSYN") = chkSMSYN.Checked
            tmpdatarow("AlarmDelayTime") = txtAlarmDelayTime.Text
            tmpdatarow("DataMode") = cbDataMode.Text
            Select Case cbDataMode.Text
                Case "DI"
                    ' In DI mode "ON" stores 0 and "OFF" stores 1 in both HH and LL; any other
                    ' text leaves the old limits unchanged.
                    Select Case tmpUCTagDI.cbAlarmMode.Text
                        Case "ON"
                            tmpdatarow("HH") = 0
                            tmpdatarow("LL") = 0
                        Case "OFF"
                            tmpdatarow("HH") = 1
                            tmpdatarow("LL") = 1
                    End Select

                    tmpdatarow("Unit") = 1
                    ' The DI unit name is stored as OFF text, "/", then ON text, so "Stop" and
                    ' "Run" give "Stop/Run".
                    tmpdatarow("UnitName") = tmpUCTagDI.txtOFFUnitName.Text & "/" & tmpUCTagDI.txtONUnitName.Text
                    tmpdatarow("strdecimal") = "0"
                    tmpdatarow("DataType") = "Bit"
                    tmpdatarow("TagName") = tmpUCTagDI.txtTagName.Text
                    tmpdatarow("Length") = tmpUCTagDI.cbBit.Text
                Case "AI"
                    tmpdatarow("HH") = tmpUCTagAI.txtHH.Text
                    tmpdatarow("LL") = tmpUCTagAI.txtLL.Text
                    tmpdatarow("Unit") = tmpUCTagAI.txtUnit.Text
                    tmpdatarow("UnitName") = tmpUCTagAI.txtUnitName.Text
                    tmpdatarow("strdecimal") = tmpUCTagAI.txtStrdecimal.Text
                    tmpdatarow("DataType") = tmpUCTagAI.cbDataType.Text
                    tmpdatarow("TagName") = tmpUCTagAI.txtTagName.Text
                    tmpdatarow("Length") = 0
            End Select
            ' A successful Update accepts the row's changes, so a later exception's RejectChanges
            ' no longer reverts them.
            DA.Update(DT)

            lblTagID.Text = SelTag.ID
            If SelTag.ConnStr <> CStr(cbCmdList.SelectedValue) Then
                MyDriver.Remove_TagName(SelTag.ConnStr, SelTag.ID)
                MyDriver.Add_TagName(cbCmdList.SelectedValue, SelTag.ID)
            End If
            SelTag.ConnStr = tmpdatarow("ConnStr")
            SelTag.TagName = tmpdatarow("TagName")
            SelTag.AlarmYN = tmpdatarow("AlarmYN")
            SelTag.SMSYN = tmpdatarow("SMSYN")
            SelTag.HH = tmpdatarow("HH")
            SelTag.LL = tmpdatarow("LL")
            SelTag.AlarmDelayTime = tmpdatarow("AlarmDelayTime")
            SelTag.DescName = tmpdatarow("DescName")
            SelTag.UnitName = tmpdatarow("UnitName").ToString
            SelTag.DataMode = tmpdatarow("DataMode")
            SelTag.DataType = tmpdatarow("DataType")
            SelTag.strdecimal = tmpdatarow("strdecimal").ToString
            SelTag.Length = tmpdatarow("Length")
            SelTag.Unit = tmpdatarow("Unit")
            ' The main form gets the updated tag only after the database and the clsTag both hold
            ' the new values.
            frmMain.UpdateTagList(SelTag)

            MsgBox("儲存成功!")

        Catch ex As Exception
            DT.RejectChanges()
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Dim NewTag As New clsTag
        Try
            ' DT holds the rows of every driver, so this count of 30 includes tags of other
            ' drivers too.
            If DT.Rows.Count >= 30 Then
                MsgBox("Demo版只能增加30個測點~購買正式版才能無限增加")
                Exit Sub
            End If
            Dim tmpdatarow As DataRow = DT.NewRow
            tmpdatarow("DriverID") = MyDriver.ID
            tmpdatarow("ConnStr") = cbCmdList.SelectedValue
            tmpdatarow("DescName") = txtDescName.Text
            tmpdatarow("AlarmYN") = chkAlarmYN.Checked
            tmpdatarow("SMSYN") = chkSMSYN.Checked
            tmpdatarow("AlarmDelayTime") = txtAlarmDelayTime.Text
            tmpdatarow("DataMode") = cbDataMode.Text
            Select Case cbDataMode.Text
                Case "DI"
                    Select Case tmpUCTagDI.cbAlarmMode.Text
                        Case "ON"
                            tmpdatarow("HH") = 0
                            tmpdatarow("LL") = 0
                        ' Unlike btnSave_Click, any alarm-mode text other than "ON" here gives 1
                        ' for both limits.
                        Case Else
                            tmpdatarow("HH") = 1
                            tmpdatarow("LL") = 1
                    End Select

                    tmpdatarow("Unit") = 1
                    tmpdatarow("UnitName") = tmpUCTagDI.txtOFFUnitName.Text & "/" & tmpUCTagDI.txtONUnitName.Text
                    tmpdatarow("strdecimal") = "0"
                    tmpdatarow("DataType") = "Bit"
                    tmpdatarow("TagName") = tmpUCTagDI.txtTagName.Text
                    tmpdatarow("Length") = tmpUCTagDI.cbBit.Text
                Case "AI"
                    tmpdatarow("HH") = tmpUCTagAI.txtHH.Text
                    tmpdatarow("LL") = tmpUCTagAI.txtLL.Text
                    tmpdatarow("Unit") = tmpUCTagAI.txtUnit.Text
                    tmpdatarow("UnitName") = tmpUCTagAI.txtUnitName.Text
                    tmpdatarow("strdecimal") = tmpUCTagAI.txtStrdecimal.Text
                    tmpdatarow("DataType") = tmpUCTagAI.cbDataType.Text
                    tmpdatarow("TagName") = tmpUCTagAI.txtTagName.Text
                    tmpdatarow("Length") = 0
            End Select

            DT.Rows.Add(tmpdatarow)
            DA.Update(DT)
            ' The table is refilled so that it holds the index the database assigned to the
            ' inserted row. The query orders by [Index], so the last row is taken as the new tag:
            ' with indexes 1 to 12 already present, it reads Rows(12), which is 13.
            DT = New DataTable
            DA.Fill(DT)
            DT.DefaultView.RowFilter = "DriverID=" & MyDriver.ID
            NewTag.ID = DT.Rows(DT.Rows.Count - 1).Item("index")
            ' tmpdatarow belongs to the replaced table, but its values can still be read to build
            ' the clsTag.
            NewTag.ConnStr = tmpdatarow("ConnStr")
            NewTag.TagName = tmpdatarow("TagName")
            NewTag.AlarmYN = tmpdatarow("AlarmYN")
            NewTag.SMSYN = tmpdatarow("SMSYN")
            NewTag.HH = tmpdatarow("HH")
            NewTag.LL = tmpdatarow("LL")
            NewTag.AlarmDelayTime = tmpdatarow("AlarmDelayTime")
            NewTag.DescName = tmpdatarow("DescName")
            NewTag.UnitName = tmpdatarow("UnitName").ToString
            NewTag.DataMode = tmpdatarow("DataMode")
            NewTag.DataType = tmpdatarow("DataType")
            NewTag.strdecimal = tmpdatarow("strdecimal").ToString
            NewTag.Length = tmpdatarow("Length")
            NewTag.Unit = tmpdatarow("Unit")
            ' The Collection's key is NewTag.ID as a string, matching the CStr lookups in the
            ' click and save handlers.
            Taglist.Add(NewTag, NewTag.ID, Nothing, Nothing)
            lblTagID.Text = NewTag.ID
            ' The list box is rebound because DT is now a different table; the last row of the
            ' filtered view is the new tag.
            ListBox1.DataSource = DT
            ListBox1.DisplayMember = "DescName"
            ListBox1.ValueMember = "index"
            ListBox1.SelectedIndex = DT.DefaultView.Count - 1
            frmMain.NewTagList(NewTag)
            MyDriver.Add_TagName(NewTag.ConnStr, NewTag.ID)
            MsgBox("新增完成!")
        Catch ex As Exception
            DT.RejectChanges()
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Try

            Dim tmpdatarow As DataRow = CType(ListBox1.SelectedItem, DataRowView).Row
            ' The main form and the driver drop the tag before the database row is deleted.
            frmMain.RemoveTagList(tmpdatarow("index"))
            MyDriver.Remove_TagName(tmpdatarow("ConnStr"), tmpdatarow("index"))

            ' DataRowCollection.Remove detaches the row rather than marking it Deleted, so
            ' DA.Update sends no DELETE for it. This statement is what removes it from the
            ' database.
            CommExcuteSys("delete from Taglist where [index]=" & tmpdatarow("index"))
            DT.Rows.Remove(CType(ListBox1.SelectedItem, DataRowView).Row)
            DA.Update(DT)
            lblTagID.Text = ""
            MsgBox("刪除完成!")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub cbDataMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDataMode.Click
    End Sub

    Private Sub cbDataMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDataMode.SelectedIndexChanged
        ShowUC()
    End Sub
    Public Sub ShowUC()
        Try
            Select Case cbDataMode.Text
                Case "DI"
                    ' Only the panel of the chosen mode is disposed and rebuilt. Controls.Clear
                    ' removes the other panel from the group box without disposing it, and its
                    ' field keeps the reference.
                    If tmpUCTagDI IsNot Nothing Then tmpUCTagDI.Dispose()
                    tmpUCTagDI = New UCTagDI
                    tmpUCTagDI.Dock = DockStyle.Fill
                    tmpUCTagDI.SelTag = SelTag
                    GroupBox1.Controls.Clear()
                    GroupBox1.Controls.Add(tmpUCTagDI)
                Case "AI"
                    If tmpUCTagAI IsNot Nothing Then tmpUCTagAI.Dispose()
                    tmpUCTagAI = New UCTagAI
                    tmpUCTagAI.Dock = DockStyle.Fill
                    tmpUCTagAI.SelTag = SelTag
                    GroupBox1.Controls.Clear()
                    GroupBox1.Controls.Add(tmpUCTagAI)

            End Select
        Catch ex As Exception

        End Try

    End Sub

    Private Sub cbDataMode_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDataMode.SelectedValueChanged
    End Sub

    Private Sub frm_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        ' Drops the hookup, so the tag no longer keeps or calls the closed form.
        SelTag = Nothing
    End Sub

    Private Sub SelTag_AlarmStatusChange(ByVal Tag As clsTag) Handles SelTag.AlarmStatusChange
        Try
            ' The handler reads SelTag rather than the Tag argument. It goes through SetBGColor
            ' because the event may be raised off the UI thread.
            Select Case SelTag.AlarmStatus
                Case "H"
                    SetBGColor(lblAlarmState, Drawing.Color.Red)
                Case ""
                    SetBGColor(lblAlarmState, Drawing.Color.Green)
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SelTag_TagValueChange(ByVal Tag As clsTag) Handles SelTag.TagValueChange
        Try
            ' SetText marshals to the UI thread when needed; exceptions are swallowed, so a failed
            ' update leaves the old value shown.
            SetText(lblTagValue, SelTag.TagValue)
        Catch ex As Exception

        End Try

    End Sub
End Class
