' Builds a local RDLC report of event or alarm history for a chosen date range, with optional
' filter text. Search picks the report definition and table prefix from the radio buttons, queries
' one table per calendar year in the range, merges the yearly results, and binds them with a
' date-range parameter to the report viewer.
Imports Microsoft.Reporting.WinForms
Public Class frmReport1

    Private Sub FrmReport1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' The button stays disabled while Search runs, so a second click cannot start another
        ' search; errors inside Search's Try are caught there, so the re-enable line is still
        ' reached.
        btnSearch.Enabled = False
        Search()
        btnSearch.Enabled = True
    End Sub
    Public Sub Search()
        Dim AllDT As DataTable = Nothing
        Dim YearDT As DataTable
        Dim SelDateS As String = ""
        Dim SDate As String = Format(DTPSDate.Value, "yyyy/MM/dd")
        Dim EDate As String = Format(DTPEDate.Value, "yyyy/MM/dd")
        Dim rs As ReportDataSource = New ReportDataSource
        Dim rparameters(0) As ReportParameter
        Try
            rpView.Reset()
            Dim ParamStr As String = txtParam.Text
            Dim StartYear, RptYear As Integer
            Dim StrTable As String

            If RadioButton1.Checked Then
                StrTable = "Events"
                rs.Name = "ScadaDataSet_RPTEvents"
                rpView.LocalReport.LoadReportDefinition(GetCustomizedReportDefinition(Application.StartupPath & "\Report1.rdlc"))
            Else
                ' If the first option is not checked, the second is forced on so the screen
                ' matches the alarm report that is built.
                RadioButton2.Checked = True
                StrTable = "Alarms"
                rs.Name = "ScadaDataSet_RPTAlarms"
                rpView.LocalReport.LoadReportDefinition(GetCustomizedReportDefinition(Application.StartupPath & "\Report2.rdlc"))
            End If

            StartYear = CDate(SDate).Year()
            ' Data is split into one table per year, so 2022/12/30 to 2023/01/02 queries
            ' Events2022 and Events2023, each with the full date range.
            For RptYear = StartYear To CDate(EDate).Year()
                YearDT = Nothing

                If ParamStr <> "" Then
                    If RadioButton1.Checked Then
                        ' Single quotes are doubled for the SQL literal, and the text is a LIKE
                        ' pattern, so any wildcards the user types take effect.
                        SelDateS = "Select * from " & StrTable & CStr(RptYear) & " where recdate between '" & SDate & " 00:00' and '" & EDate & " 23:59' and State like '" & ParamStr.Replace("'", "''") & "' order by recdate,index "
                    Else
                        SelDateS = "Select * from " & StrTable & CStr(RptYear) & " where recdate between '" & SDate & " 00:00' and '" & EDate & " 23:59' and Description like '" & ParamStr.Replace("'", "''") & "'  order by recdate,index "
                    End If
                Else
                    SelDateS = "Select * from " & StrTable & CStr(RptYear) & " where recdate between '" & SDate & " 00:00' and '" & EDate & " 23:59' order by recdate,index "
                End If

                YearDT = Get_DataTableHis(SelDateS, CStr(RptYear))
                If YearDT IsNot Nothing Then
                    ' The first year that returns a table becomes the accumulator, and later years
                    ' merge into it.
                    If AllDT Is Nothing Then
                        AllDT = YearDT
                    Else
                        AllDT.Merge(YearDT)
                    End If
                End If
            Next RptYear

            ' No table or zero rows shows a no-data message instead of refreshing the viewer.
            If AllDT IsNot Nothing AndAlso AllDT.Rows.Count > 0 Then
                rs.Value = AllDT
                rparameters(0) = New ReportParameter("SelDate", SDate & "~" & EDate)
                rpView.LocalReport.DataSources.Clear()
                rpView.LocalReport.DataSources.Add(rs)
                Me.rpView.LocalReport.SetParameters(rparameters)
                rpView.RefreshReport()
            Else
                MsgBox("選擇日期範圍無資料!", MsgBoxStyle.Critical)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try


    End Sub

End Class
