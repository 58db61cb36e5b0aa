' Loads the TelList table into a DataTable, shows up to 30 rows in numbered name and phone text
' boxes, and on save copies the boxes back into the same rows before the adapter writes them.
Imports System.Data.OleDb

Public Class frmEditTelList
    Dim DA As OleDb.OleDbDataAdapter
    Dim Comm As OleDb.OleDbCommandBuilder
    Dim DT As New DataTable
    Private Sub btnTelSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTelSet.Click
        Try
            ' Only rows that already exist are overwritten, capped at 30, so no rows are added
            ' here.
            For i As Integer = 1 To Math.Min(DT.Rows.Count, 30)
                DT.Rows(i - 1).Item("Name") = Controls("txtName" & i).Text
                DT.Rows(i - 1).Item("Tel") = Controls("txtTel" & i).Text
            Next
            ' This relies on the adapter and builder that the Load handler created.
            DA.Update(DT)
            MsgBox("設定完成!")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub frmEditTelList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            DA = New OleDb.OleDbDataAdapter("select * from TelList", SysDBConnStr)
            ' The builder derives the update commands from the select query, which lets the later
            ' Update call save the edits.
            Comm = New OleDb.OleDbCommandBuilder(DA)
            DA.Fill(DT)
            For i As Int16 = 1 To Math.Min(DT.Rows.Count, 30)
                Controls("txtName" & i).Text = DT.Rows(i - 1).Item("Name").ToString
                Controls("txtTel" & i).Text = DT.Rows(i - 1).Item("Tel").ToString
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
End Class
