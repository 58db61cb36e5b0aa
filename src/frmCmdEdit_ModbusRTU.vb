' Edits the Modbus RTU commands stored in the CommandList table through a list box and input
' fields. Each command is a comma-separated string of hex bytes: slave ID, function code, address
' high and low, and length high and low. Load fills a shared DataTable through an adapter.
' Clicking an item decodes its string into the fields. Save, New and Delete encode the fields
' back, write them to the database, and then pass the index and string to a driver object so that
' its command list matches the table.
Imports System.Data.OleDb
Public Class frmCmdEdit_ModbusRTU
    Dim DA As OleDbDataAdapter
    Dim Comm As OleDbCommandBuilder
    ''' <summary>
    ''' Every handler uses this table. New replaces it with a freshly filled one after each insert
    ''' and rebinds the list box to it.
    ''' </summary>
    Dim DT As New DataTable
    Dim SelDriver As IDriver
    Private Sub ListBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.Click
        Try
            Dim SelRow As DataRowView = ListBox1.SelectedItem
            ' For example, "01,03,00,0A,00,02" gives slave 1, function index 2, address 10 and
            ' length 2. If the string is too short or nothing is selected, an exception is raised
            ' and silently ignored, which can leave the fields partly filled.
            Dim Data() As String = Split(SelRow("Commandstr"), ",")
            txtDescName.Text = SelRow("DescName")
            txtSlaveID.Text = CByte("&h" & Data(0))
            cbDriverName.SelectedValue = SelRow("DriverID")
            ' The stored function code is 1-based, but the combo index is 0-based.
            cbFunction.SelectedIndex = CByte(Data(1)) - 1
            txtAddress.Text = CDbl("&h" & Data(2)) * 256 + CDbl("&h" & Data(3))
            txtLength.Text = CDbl("&h" & Data(4)) * 256 + CDbl("&h" & Data(5))
            lblCmdID.Text = SelRow("Index")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            cbFunction.SelectedIndex = 0
            DA = New OleDbDataAdapter("select * from CommandList  order by DriverID,[Index]", SysDBConnStr)
            ' The builder derives the insert, update and delete statements that DA.Update needs
            ' from the select query.
            Comm = New OleDbCommandBuilder(DA)
            DA.Fill(DT)
            ListBox1.DataSource = DT
            ListBox1.DisplayMember = "DescName"
            ListBox1.ValueMember = "index"

            Dim DT_Temp As DataTable = Get_DataTableSys("select * from DriverList  order by ID")

            cbDriverName.DataSource = DT_Temp
            cbDriverName.DisplayMember = "Name"
            cbDriverName.ValueMember = "ID"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            Dim SelRow As DataRow = CType(ListBox1.SelectedItem, DataRowView).Row
            ' Save notifies the driver that matches the row's own DriverID, while New and Delete
            ' use MyDriver.
            SelDriver = DriverList.Item(SelRow("DriverID"))

            ' Any fields after the sixth keep their existing text.
            Dim Data() As String = Split(SelRow("Commandstr"), ",")
            Data(0) = Hex(txtSlaveID.Text).PadLeft(2, "0")
            Data(1) = cbFunction.SelectedIndex + 1
            ' On a little-endian machine, element 1 holds the high byte. For example, address 300
            ' gives the bytes 2C and 01, so Data(2) becomes "1" and Data(3) becomes "2C", and the
            ' loop below pads them to "01" and "2C". Values outside 0 to 65535 make CUShort throw.
            Dim AddrData As Byte() = BitConverter.GetBytes(CUShort(txtAddress.Text))
            Data(2) = Hex(AddrData(1))
            Data(3) = Hex(AddrData(0))

            Dim LenData As Byte() = BitConverter.GetBytes(CUShort(txtLength.Text))
            Data(4) = Hex(LenData(1))
            Data(5) = Hex(LenData(0))


            Dim cmd As String = Data(0)
            ' The loop starts at 1 because the slave ID was already padded above.
            For J As Integer = 1 To Data.Length - 1
                cmd += "," & Data(J).PadLeft(2, "0")
            Next

            SelRow("DescName") = txtDescName.Text
            SelRow("commandStr") = cmd
            DA.Update(DT)

            lblCmdID.Text = SelRow("Index")
            SelDriver.Update_Command(SelRow("index"), cmd)
            MsgBox("儲存完成!")
        Catch ex As Exception
            ' This discards the edited values in memory, so the table again matches the database
            ' after a failed update.
            DT.RejectChanges()
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            ' This limits the table to two commands and stops before any row is built.
            If DT.Rows.Count >= 2 Then
                MsgBox("Demo版只能增加2筆命令~購買正式版才能無限增加")
                Return
            End If

            Dim AddRow As DataRow = DT.NewRow
            AddRow("DriverID") = MyDriver.ID
            ' Hex converts the decimal text, so slave "17" becomes "11".
            Dim cmd As String = Hex(txtSlaveID.Text).PadLeft(2, "0")
            cmd &= "," & CStr(cbFunction.SelectedIndex + 1).PadLeft(2, "0")
            Dim AddrData As Byte() = BitConverter.GetBytes(CUShort(txtAddress.Text))
            cmd &= "," & Hex(AddrData(1)).PadLeft(2, "0")
            cmd &= "," & Hex(AddrData(0)).PadLeft(2, "0")
            Dim LenData As Byte() = BitConverter.GetBytes(CUShort(txtLength.Text))
            cmd &= "," & Hex(LenData(1)).PadLeft(2, "0")
            cmd &= "," & Hex(LenData(0)).PadLeft(2, "0")

            AddRow("DescName") = txtDescName.Text
            AddRow("commandStr") = cmd

            DT.Rows.Add(AddRow)
            DA.Update(DT)

            ' Re-read so the new row has the Index the database assigned. The database numbers
            ' rows upward, so the row with the highest Index is the new one.
            DT = New DataTable
            DA.Fill(DT)
            ListBox1.DataSource = DT
            ListBox1.DisplayMember = "DescName"
            ListBox1.ValueMember = "index"
            ListBox1.SelectedValue = DT.Compute("max([Index])", "")

            AddRow = CType(ListBox1.SelectedItem, DataRowView).Row
            lblCmdID.Text = AddRow("Index")


            MyDriver.Add_Command(AddRow("index"), cmd)
            MsgBox("新增完成!")
        Catch ex As Exception
            ' At this point DT may already be the refilled table rather than the one the row was
            ' added to.
            DT.RejectChanges()
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Try
            Dim SelRow As DataRow = CType(ListBox1.SelectedItem, DataRowView).Row
            ' The driver drops the command before the database delete runs, so if the SQL fails
            ' the driver no longer has it.
            MyDriver.Remove_Command(SelRow("index"), SelRow("commandStr"))
            CommExcuteSys("delete from commandlist where [index]=" & CLng(SelRow("index")))
            ' Rows.Remove detaches the row instead of marking it deleted, so Update has nothing to
            ' send for it. The SQL above is what removes it from the database.
            DT.Rows.Remove(CType(ListBox1.SelectedItem, DataRowView).Row)
            DA.Update(DT)
            lblCmdID.Text = ""
            MsgBox("刪除完成!")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
End Class
