''' <summary>
''' Edits the Omron UDP commands that belong to MyDriver and are kept in the CommandList table. Each
''' command is a comma-separated string of hex fields. Field 12 is the area code ("82" for DM, "30"
''' for CIO), fields 13–14 are the start point as high and low bytes, and fields 16–17 are the
''' length in the same form. Load fills DT through DA. The list box then shows DT's rows. Save, New
''' and Delete each write to the database first and then pass the change to MyDriver.
''' </summary>
Public Class frmCmdEdit_OmronUDP
    ''' <summary>
    ''' The twelve fixed leading fields; btnNew_Click appends six more, so a new command has 18
    ''' fields, indexes 0 to 17.
    ''' </summary>
    Dim HeadCmd As String = "80,00,02,00,00,00,00,00,00,00,01,01"
    Dim DA As OleDb.OleDbDataAdapter
    Dim Comm As OleDb.OleDbCommandBuilder
    Dim DT As DataTable = New DataTable

    Private Sub ListBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.Click
        Dim DRV As DataRowView
        Try
            DRV = ListBox1.SelectedItem
            ' Needs at least 18 fields; a shorter string throws, and the empty Catch ignores it.
            ' An area code other than 82 or 30 leaves cbDataType as it was.
            Dim strary() As String = Split(DRV("Commandstr"), ",")
            Select Case strary(12)
                Case "82"
                    cbDataType.Text = "DM"
                Case "30"
                    cbDataType.Text = "CIO"
            End Select
            txtDescName.Text = DRV("DescName")
            ' Rebuilds the number from high and low hex fields: "1","2C" gives 1*256 + 44 = 300.
            txtSPoint.Text = ("&h" & strary(13)) * 256 + ("&h" & strary(14))
            txtLength.Text = ("&h" & strary(16)) * 256 + ("&h" & strary(17))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub frmCmdEdit_OmronUDP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            cbDataType.SelectedIndex = 0
            DA = New OleDb.OleDbDataAdapter("select * from CommandList where DriverID=? order by [Index]", SysDBConnStr)
            DA.SelectCommand.Parameters.AddWithValue("DriverID", CStr(MyDriver.ID))
            ' Creates the insert and update commands that DA.Update runs on DT.
            Comm = New OleDb.OleDbCommandBuilder(DA)
            DA.Fill(DT)
            ListBox1.DataSource = DT
            ListBox1.DisplayMember = "DescName"
            ListBox1.ValueMember = "index"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            Dim DR As DataRow = CType(ListBox1.SelectedItem, DataRowView).Row

            Dim strCmd As String
            Dim strAry() As String = Split(DR("Commandstr"), ",")
            Select Case cbDataType.Text
                Case "DM"
                    strAry(12) = 82
                Case "CIO"
                    strAry(12) = 30
            End Select
            Dim data() As Byte
            ' CUShort limits input to 0 to 65535. Anything else throws, and the Catch shows the
            ' error with nothing saved.
            data = BitConverter.GetBytes(CUShort(txtSPoint.Text))
            ' On a little-endian machine data(1) is the high byte. Hex does not pad, so 300
            ' (&H012C) is stored as "1,2C".
            strAry(13) = Hex(data(1))
            strAry(14) = Hex(data(0))
            data = BitConverter.GetBytes(CUShort(txtLength.Text))
            strAry(16) = Hex(data(1))
            strAry(17) = Hex(data(0))
            strCmd = strAry(0)
            For i As Integer = 1 To strAry.Length - 1
                strCmd &= "," & strAry(i)
            Next
            DR("DescName") = txtDescName.Text
            DR("commandStr") = strCmd
            ' MyDriver is updated only after the database write succeeds; if the write fails,
            ' RejectChanges in the Catch undoes DT's pending edits.
            DA.Update(DT)
            MyDriver.Update_Command(DR("index"), strCmd)
            MsgBox("儲存完成!")
        Catch ex As Exception
            DT.RejectChanges()
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            Dim DR As DataRow = DT.NewRow
            DR("DriverID") = MyDriver.ID
            Dim strCmd As String = HeadCmd
            Select Case cbDataType.Text
                Case "DM"
                    strCmd &= ",82"
                Case "CIO"
                    strCmd &= ",30"
            End Select
            Dim data() As Byte
            data = BitConverter.GetBytes(CUShort(txtSPoint.Text))
            strCmd &= "," & Hex(data(1))
            strCmd &= "," & Hex(data(0))
            strCmd &= ",00"
            data = BitConverter.GetBytes(CUShort(txtLength.Text))
            strCmd &= "," & Hex(data(1))
            strCmd &= "," & Hex(data(0))

            DR("DescName") = txtDescName.Text
            DR("commandStr") = strCmd
            DT.Rows.Add(DR)
            DA.Update(DT)
            ' Reloads the table so the new row carries the index the database assigned.
            DT = New DataTable
            DA.Fill(DT)
            ListBox1.DataSource = DT
            ListBox1.DisplayMember = "DescName"
            ListBox1.ValueMember = "index"
            ' Selects the last row, which the order by [Index] query makes the row with the
            ' largest index, and registers that index with MyDriver.
            ListBox1.SelectedIndex = DT.Rows.Count - 1
            DR = CType(ListBox1.SelectedItem, DataRowView).Row
            MyDriver.Add_Command(DR("index"), strCmd)
            MsgBox("新增完成!")
        Catch ex As Exception
            DT.RejectChanges()
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Try
            Dim DR As DataRow = CType(ListBox1.SelectedItem, DataRowView).Row
            MyDriver.Remove_Command(DR("index"), DR("commandStr"))
            ' Rows.Remove detaches the row instead of marking it deleted, so DA.Update issues no
            ' delete; this statement removes the row from the database.
            CommExcuteSys("delete from commandlist where [index]=" & DR("index"))
            DT.Rows.Remove(CType(ListBox1.SelectedItem, DataRowView).Row)
            DA.Update(DT)
            MsgBox("刪除完成!")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
End Class
