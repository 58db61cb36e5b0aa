' Builds a history report form: a tree of data tables and their tags is loaded from the system
' database, and the user checks tags, picks a date range, statistic and report type. Search
' gathers the checked groups, collects each tag's description and HH/LL limits, queries history
' values, then loads the matching local report definition into the viewer with parameters.
' InitialTree must run before Search, because the tag keys it stores in tooltips are what the
' checked-node selection works from.
Imports Microsoft.Reporting.WinForms

Public Class frmHisReport

    Private Sub frmHisReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Stores this form's tree in PublicMyTree before filling it, so any reader of that
        ' variable sees the same control.
        PublicMyTree = MyTree
        cbRptType.SelectedIndex = 0
        cbRange.SelectedIndex = 0
        Call InitialTree()
    End Sub
    Sub InitialTree()
        Dim DTList(4) As DataTable
        Dim mynode As TreeNode
        Dim mysubnode As TreeNode
        Dim stringSplit() As String
        Dim i, j As Integer
        Try
            MyTree.Nodes.Clear()
            'DataTable
            DTList(1) = Get_DataTableSys("Select * from  DataTable  order by ID")
            ' Each row becomes a top-level node. Its TagStr is a comma list of Taglist keys, and
            ' each key becomes a child node showing DescName with the key kept as its tooltip.
            For i = 0 To DTList(1).Rows.Count - 1
                mynode = New TreeNode
                mynode.Text = DTList(1).Rows(i).Item("Name")
                mynode.ToolTipText = DTList(1).Rows(i).Item("TagStr").ToString
                MyTree.Nodes.Add(mynode)
                mysubnode = MyTree.Nodes(MyTree.Nodes.Count - 1)
                stringSplit = Split(DTList(1).Rows(i).Item("TagStr").ToString, ",")
                ' Split on an empty TagStr gives one empty element, so this check leaves tables
                ' with no tags as childless nodes.
                If stringSplit(0) <> "" Then
                    For j = 0 To stringSplit.Length - 1
                        mynode = New TreeNode
                        mynode.Text = Taglist(stringSplit(j)).DescName
                        mynode.ToolTipText = stringSplit(j)
                        mysubnode.Nodes.Add(mynode)
                    Next
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
        MyTree.ExpandAll()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' Disabling the button stops a second search starting while one runs. Search catches its
        ' own errors, so the button is always re-enabled.
        btnSearch.Enabled = False
        Call Search()
        btnSearch.Enabled = True
    End Sub
    Sub Search()
        Dim DT As DataTable
        Dim eDate As String
        Dim TagDesc(), TagDescHH(), TagDescLL() As String
        Dim i As Int16, ii As Short, iii As Short
        Dim TagDescTmp() As String
        Dim State As String
        Dim RPT_Param() As ReportParameter
        Dim FName As String
        Dim DataSrc As New ReportDataSource
        ' The viewer is cleared first, so an early exit or error leaves it blank rather than
        ' showing the previous report.
        Call rpview.Reset()
        Try
            Dim SelGroup() As RPTGroupType = GetCheckNode()
            If SelGroup Is Nothing Then Exit Sub
            '==========
            If rbMax.Checked Then
                State = "Max"
            ElseIf rbAvg.Checked Then
                State = "Avg"
            Else
                State = "Min"
            End If
            '===================
            Dim sDate As String = Format(DTPSDate.Value, "yyyy/MM/dd HH:mm")
            eDate = Format(DTPEDate.Value, "yyyy/MM/dd HH:mm")
            For i = 0 To SelGroup.Length - 1
                ' SelTag is cut at the first "-", and the part before it is split on commas into
                ' tag keys.
                TagDescTmp = Split(Split(SelGroup(i).SelTag, "-")(0), ",")
                If TagDesc Is Nothing Then
                    ReDim TagDesc(0 To TagDescTmp.Length - 1)
                    ReDim TagDescHH(0 To TagDescTmp.Length - 1)
                    ReDim TagDescLL(0 To TagDescTmp.Length - 1)
                    ii = 0
                Else
                    ReDim Preserve TagDesc(0 To TagDesc.Length + TagDescTmp.Length - 1)
                    ReDim Preserve TagDescHH(0 To TagDescHH.Length + TagDescTmp.Length - 1)
                    ReDim Preserve TagDescLL(0 To TagDescLL.Length + TagDescTmp.Length - 1)
                End If
                For iii = 0 To TagDescTmp.Length - 1
                    TagDesc(ii + iii) = Taglist(TagDescTmp(iii)).DescName
                    TagDescHH(ii + iii) = Taglist(TagDescTmp(iii)).HH
                    TagDescLL(ii + iii) = Taglist(TagDescTmp(iii)).LL
                Next
                ' After the inner loop, iii equals the tag count. For example, group "A,B" then
                ' group "C" gives ii = 2, so C is written at index 2 of the length-3 arrays.
                ii = iii + ii
            Next
            ' The 20-field limit is checked before the history query runs.
            If TagDesc.Length > 20 Then
                MsgBox("欄位數超過20個以上!")
                Exit Sub
            End If
            Dim DBTable As String = "測點資料表"
            '==========
            DT = GetHisValue(sDate, eDate, SelGroup, State, cbRange.Text, DBTable)
            Select Case cbRptType.Text
                Case "數值報表"
                    ' The value report takes six parameters, adding the HH and LL arrays at slots
                    ' 4 and 5. The chart reports take only the four shared ones.
                    ReDim RPT_Param(0 To 5)
                    FName = "RPT_ValueAll.rdlc"
                    RPT_Param(4) = New ReportParameter("HH", TagDescHH)
                    RPT_Param(5) = New ReportParameter("LL", TagDescLL)
                Case "趨勢圖報表"
                    ReDim RPT_Param(0 To 3)
                    FName = "RPT_TChartAll.rdlc"
                Case "圓餅圖報表"
                    ReDim RPT_Param(0 To 3)
                    FName = "RPT_PChartAll.rdlc"
            End Select
            ' This name must match the dataset name inside the rdlc definitions.
            DataSrc.Name = "ScadaDataSet_AllValueField"
            DataSrc.Value = DT
            rpview.LocalReport.LoadReportDefinition(GetCustomizedReportDefinition(Application.StartupPath & "\" & FName))
            RPT_Param(0) = New ReportParameter("SelDate", sDate & "~" & eDate)
            RPT_Param(1) = New ReportParameter("Title", "測點數據報表")
            RPT_Param(2) = New ReportParameter("FieldName", TagDesc)
            ' CInt uses banker's rounding, so 25 rows gives 2.5, which becomes 2, and 35 rows
            ' gives 4.
            RPT_Param(3) = New ReportParameter("Cycle", CStr(CInt(DT.Rows.Count / 10)))
            rpview.LocalReport.DataSources.Clear()
            rpview.LocalReport.DataSources.Add(DataSrc)
            rpview.LocalReport.SetParameters(RPT_Param)
            rpview.RefreshReport()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub cbDataTable_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call InitialTree()
    End Sub
End Class
