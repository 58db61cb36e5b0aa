' Form for editing the first entry of DataTableList: its record cycle and which tags it logs,
' shown as a grid with one checkbox row per tag. The checked tags are saved as a comma-joined
' string. For each checked tag, ChkTableField checks the current year's history table for a
' matching column and marks the row "OK" or "Failed". RebuildField adds columns for the rows
' marked "Failed", so it needs ChkTableField to have run first.
Imports System.Data.OleDb
Public Class frmDataTableEdit

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim x As Int16, y As Int16
        Dim ary(3) As Object

        Try
            txtRecCycle.Text = DataTableList(0).RecCycle
            ' Taglist is indexed from 1 here. Each row starts unchecked and becomes checked on the
            ' first matching ID in the stored tag array.
            For x = 1 To Taglist.Count
                ary(0) = Taglist(x).ID
                ary(1) = False
                For y = 0 To DataTableList(0).Tags.Length - 1
                    If DataTableList(0).Tags(y) = Taglist(x).ID Then
                        ary(1) = True
                        Exit For
                    End If
                Next y
                ary(2) = Taglist(x).DescName
                dgvTagList.Rows.Add(ary)
            Next x
            ' Fills the status column as soon as the grid exists, so missing fields show in red on
            ' opening.
            ChkTableField(0)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnSetRecCycle_Click(sender As Object, e As EventArgs) Handles btnSetRecCycle.Click
        Try
            ' Non-numeric text throws on conversion; the Catch shows the error and nothing is
            ' saved.
            If txtRecCycle.Text < 1 Or txtRecCycle.Text > 59 Then
                MsgBox("範圍只能1~59分!!")
                Exit Sub
            End If
            ' The database is written before the in-memory value, so a failed update leaves both
            ' unchanged.
            CommExcuteSys("update DataTable set RecCycle=" & txtRecCycle.Text & " where id=1")
            DataTableList(0).RecCycle = txtRecCycle.Text
            MsgBox("設定完成!")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnTagSet_Click(sender As Object, e As EventArgs) Handles btnTagSet.Click
        Dim ii As Int16
        Dim sTags As String
        Try
            ' Joins the IDs of checked rows in grid order. For example, checked IDs 3 and 7 give
            ' "3,7".
            For ii = 0 To dgvTagList.Rows.Count - 1
                If dgvTagList.Rows.Item(ii).Cells(1).Value = True Then
                    If sTags = "" Then
                        sTags = dgvTagList.Rows.Item(ii).Cells(0).Value
                    Else
                        sTags = sTags + ("," & dgvTagList.Rows.Item(ii).Cells(0).Value)
                    End If
                End If
            Next

            DataTableList(0).Tags = Split(sTags, ",")
            CommExcuteSys("update DataTable set TagStr='" & Replace(sTags, "'", "''") & "' where id=1")
            ' The first check marks the newly checked tags whose columns are missing, the rebuild
            ' adds them, and the second check refreshes the marks.
            ChkTableField(0)
            RebuildField()
            ChkTableField(0)
            MsgBox("設定完成!", vbInformation)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Public Sub ChkTableField(ID As Integer)
        Dim ii As Integer
        Dim dt As DataTable

        Try
            ' The table name has the current year appended, so each year has its own table. If
            ' that table does not exist, the grid is left as it is.
            If modDataBase.ChkTable(DataTableList(ID).TableName & Now.Year) = True Then
                ' A single row is enough because only the column set is read.
                dt = Get_DataTableHis("select top 1 * from " & DataTableList(ID).TableName & Now.Year, "" & Now.Year)
                For ii = 0 To dgvTagList.RowCount - 1
                    ' Every row is reset first, so unchecked rows end up blank and black.
                    dgvTagList.Rows.Item(ii).Cells("YN").Value = ""
                    dgvTagList.Rows.Item(ii).DefaultCellStyle.ForeColor = Color.Black
                    If dgvTagList.Rows.Item(ii).Cells(1).Value = True Then
                        Try
                            ' Must match the name RebuildField adds, e.g. ID 12 gives "Tag12_RV".
                            ' A missing column returns Nothing.
                            If dt.Columns.Item("Tag" & dgvTagList.Rows.Item(ii).Cells("ID").Value & "_RV") IsNot Nothing Then
                                dgvTagList.Rows.Item(ii).Cells("YN").Value = "OK"
                                dgvTagList.Rows.Item(ii).DefaultCellStyle.ForeColor = Color.Black
                            Else
                                dgvTagList.Rows.Item(ii).Cells("YN").Value = "Failed"
                                dgvTagList.Rows.Item(ii).DefaultCellStyle.ForeColor = Color.Red
                            End If
                        Catch ex As Exception
                        End Try
                    End If
                Next
                dgvTagList.Invalidate()

            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub btnRebuildField_Click(sender As Object, e As EventArgs) Handles btnRebuildField.Click
        btnRebuildField.Enabled = False
        RebuildField()
        ChkTableField(0)
        btnRebuildField.Enabled = True
    End Sub

    Public Sub RebuildField()
        Dim ii As Integer

        Try
            For ii = 0 To dgvTagList.RowCount - 1
                If dgvTagList.Rows.Item(ii).Cells(1).Value = True Then
                    ' Acts on checked rows whose fourth cell reads "Failed", the mark that
                    ' ChkTableField writes.
                    If dgvTagList.Rows.Item(ii).Cells(3).Value = "Failed" Then
                        Try
                            ' Adds the column under the same "Tag<ID>_RV" name that ChkTableField
                            ' looks for. It uses type Numeric(20,3) with default 0. A failure on
                            ' one tag is shown and the loop goes on to the next.
                            CommExcuteHis("Alter Table " & DataTableList(0).TableName & Now.Year & " add Tag" & dgvTagList.Rows.Item(ii).Cells(0).Value & "_RV Numeric (20,3) default 0")
                        Catch ex As Exception
                            MsgBox(ex.Message, MsgBoxStyle.Critical)
                        End Try
                    End If
                End If
            Next

            MsgBox("重整完成!")
        Catch ex As Exception

        End Try

    End Sub
End Class
