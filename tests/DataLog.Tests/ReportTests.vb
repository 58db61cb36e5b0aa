Imports Mono.Data.Sqlite

''' <summary>
''' Collection("Program") places this class in the xUnit collection that shares ProgramFixture, so
''' these tests never run in parallel with the other classes that drive the same running program.
''' </summary>
<Collection("Program")>
Public Class ReportTests

    ''' <summary>The report viewer's grid as lines of its cells joined by "|".</summary>
    Private Shared Function Shown(ByVal Viewer As Control) As List(Of String)
        ' Single throws unless the viewer holds exactly one grid. Each row becomes its cells'
        ' FormattedValue joined by "|", so cells A, B, C give "A|B|C"; the tests match pieces such
        ' as "|報表事件|報表狀態|", which works only while Msg and State sit between other columns.
        Dim Grid = Viewer.Controls.OfType(Of DataGridView).Single
        Return Grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.FormattedValue)))).ToList
    End Function

    ''' <summary>The headers of the report viewer grid's columns.</summary>
    Private Shared Function Columns(ByVal Viewer As Control) As List(Of String)
        ' Headers come back in grid column order, so the tests compare them as exact ordered
        ' lists.
        Return Viewer.Controls.OfType(Of DataGridView).Single.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText).ToList
    End Function

    Private Shared Function ParamLine(ByVal Viewer As Control) As String
        ' The viewer's one Label carries the search parameters, such as the "SelDate: …~…" range
        ' or the field names with HH and LL.
        Return Viewer.Controls.OfType(Of Label).Single.Text
    End Function

    <Fact>
    Public Sub EventAndAlarmReportShowsRowsBetweenDatesAcrossYears()
        Dim Y As Integer = Now.Year
        ProgramFixture.OnUI(Sub()
                                ' Records an event in the current year's Events table, for the
                                ' event search to find.
                                DataLog.modDataBase.RecordEvents("報表事件", "報表狀態", "", "")
                                ' Last year's alarm goes to His\<last year>.mdb, as it would have then.
                                DataLog.modDataBase.NowDBName = CStr(Y - 1)
                                DataLog.modDataBase.Record_Alarm(1, New Date(Y - 1, 12, 31, 12, 0, 0), "報表舊警報", "99", Nothing, Nothing)
                                ' Restores the current year so the new alarm, and everything the
                                ' program records after this, goes to this year's file.
                                DataLog.modDataBase.NowDBName = CStr(Y)
                                DataLog.modDataBase.Record_Alarm(1, Now, "報表新警報", "98", Nothing, Nothing)
                                ProgramFixture.Main.事件警報記錄報表ToolStripMenuItem.PerformClick()
                            End Sub)
        Dim Rows As List(Of String) = Nothing, Line As String = "", Cols As List(Of String) = Nothing
        ' Runs on the UI thread and returns the messages shown during the search. Rows, Cols and
        ' Line are filled through the closure and read after the call. Events picks RadioButton1,
        ' otherwise RadioButton2; the two column lists asserted below show which report each one
        ' gives.
        Dim Search = Function(Events As Boolean, SDate As Date, Filter As String) ProgramFixture.OnUIMsg(
            Sub()
                Dim F = DataLog.My.MyProject.Forms.frmReport1
                If Events Then F.RadioButton1.Checked = True Else F.RadioButton2.Checked = True
                F.DTPSDate.Value = SDate
                F.DTPEDate.Value = Today
                F.txtParam.Text = Filter
                F.btnSearch.PerformClick()
                Rows = Shown(F.rpView)
                Cols = Columns(F.rpView)
                Line = ParamLine(F.rpView)
            End Sub)

        ' With an empty filter and today's range, the rows include the program's own start event
        ' as well as the event recorded above.
        Assert.Empty(Search(True, Today, ""))
        Assert.Equal(Of String)({"RecDate", "Msg", "State", "LoginName", "Remark"}, Cols)
        Assert.Contains(Rows, Function(r) r.Contains("|報表事件|報表狀態|"))
        Assert.Contains(Rows, Function(r) r.Contains("|系統狀態|啟動|"))
        ' The trailing % acts as a wildcard here: every row must be 報表事件, so the start event drops
        ' out.
        Search(True, Today, "報表%")
        Assert.NotEmpty(Rows)
        Assert.All(Rows, Sub(r) Assert.Contains("|報表事件|報表狀態|", r))
        ' The range starts on 12/31 of last year, so it spans two yearly files. Rows come oldest
        ' first, so the old alarm is first and the new one is last.
        Search(False, New Date(Y - 1, 12, 31), "報表%")
        Assert.Contains("報表舊警報", Rows.First)
        Assert.Contains("報表新警報", Rows.Last)
        Assert.Equal(Of String)({"RecDate", "ReTime", "Description", "AlarmValue", "AckUser", "AckTime", "Remark"}, Cols)
        Assert.Equal("SelDate: " & (Y - 1) & "/12/31~" & Format(Today, "yyyy/MM/dd"), Line)
        ' A filter that matches nothing gives exactly one message and an empty grid.
        Assert.Equal("選擇日期範圍無資料!", Assert.Single(Search(False, Today, "報表無此警報")))
        Assert.Empty(Rows)
        ' Closing the form makes the next test open a fresh one.
        ProgramFixture.OnUI(Sub() DataLog.My.MyProject.Forms.frmReport1.Close())
    End Sub

    <Fact>
    Public Sub HistoryReportGivesMaxAvgMinPerBucketAndRefusesOver20Columns()
        ' Eleven logged tags make 22 columns when the table and all its tags are checked.
        Dim Tags As New List(Of DataLog.clsTag)
        ' Creates eleven tags numbered 1 to 11. Tag i gets HH 50+i and LL i, so tag 1 has HH 51
        ' and LL 1.
        For i = 1 To 11
            Tags.Add(ProgramFixture.AddTag("歷史測點" & i, "AI", CStr(100 + i), HH:=50 + i, LL:=i))
        Next
        Dim Ids = Tags.Select(Function(t) t.ID).ToList
        Try
            ' The table name is the first data table's TableName followed by the year. The table
            ' is created with that table's tags if it does not exist yet.
            Dim Table As String = DataLog.ModDataTable.DataTableList(0).TableName & Now.Year
            ProgramFixture.OnUI(Sub()
                                    If Not DataLog.modDataBase.ChkTable(Table) Then DataLog.ModDataTable.CreateDataTable(DataLog.ModDataTable.DataTableList(0).Tags, Table)
                                End Sub)
            ProgramFixture.SetLogged(Ids, True)
            ' Rows two hours away from now, clear of the program's own minute records and of earlier runs.
            Dim T0 As Date = Today.AddHours(If(Now.Hour >= 3, Now.Hour - 2, Now.Hour + 2))
            ' Writes straight into the yearly SQLite file, so the test controls the exact values
            ' in the window.
            Using Conn As New SqliteConnection("Data Source=" & IO.Path.Combine(Application.StartupPath, "His", Now.Year & ".mdb"))
                Conn.Open()
                ' Clears the ten-minute window first, so rows left by earlier runs cannot change
                ' the buckets.
                Using Cmd As New SqliteCommand("delete from " & Table & " where RecDate between @s and @e", Conn)
                    Cmd.Parameters.AddWithValue("@s", Format(T0, "yyyy/MM/dd HH:mm"))
                    Cmd.Parameters.AddWithValue("@e", Format(T0.AddMinutes(9), "yyyy/MM/dd HH:mm"))
                    Cmd.ExecuteNonQuery()
                End Using
                ' There are three samples, given as minute offset and value: 0 with 2, 1 with 6,
                ' and 5 with 10. The second tag always gets ten times the value.
                For Each R In {Tuple.Create(0, 2), Tuple.Create(1, 6), Tuple.Create(5, 10)}
                    Using Cmd As New SqliteCommand("insert into " & Table & " (RecDate,Tag" & Ids(0) & "_RV,Tag" & Ids(1) & "_RV) values (@d,@a,@b)", Conn)
                        Cmd.Parameters.AddWithValue("@d", Format(T0.AddMinutes(R.Item1), "yyyy/MM/dd HH:mm"))
                        Cmd.Parameters.AddWithValue("@a", R.Item2)
                        Cmd.Parameters.AddWithValue("@b", R.Item2 * 10)
                        Cmd.ExecuteNonQuery()
                    End Using
                Next
            End Using

            Dim Rows As List(Of String) = Nothing, Line As String = "", Cols As List(Of String) = Nothing
            ' The root check follows All. A child is checked when All is set or when its
            ' ToolTipText, the tag ID, matches one of the first two tags. Op selects the radio
            ' button named "rb"+Op in GroupBox3, for example rbAvg.
            Dim Search = Function(RptType As String, Op As String, Range As String, All As Boolean) ProgramFixture.OnUIMsg(
                Sub()
                    Dim F = DataLog.My.MyProject.Forms.frmHisReport
                    Dim Root = F.MyTree.Nodes(0)
                    Root.Checked = All
                    For Each N As TreeNode In Root.Nodes
                        N.Checked = All OrElse N.ToolTipText = Ids(0) OrElse N.ToolTipText = Ids(1)
                    Next
                    F.cbRptType.SelectedItem = RptType
                    F.cbRange.SelectedItem = Range
                    CType(F.GroupBox3.Controls("rb" & Op), RadioButton).Checked = True
                    F.DTPSDate.Value = T0
                    F.DTPEDate.Value = T0.AddMinutes(9)
                    F.btnSearch.PerformClick()
                    Rows = Shown(F.rpview)
                    Cols = Columns(F.rpview)
                    Line = ParamLine(F.rpview)
                End Sub)
            ' Builds an expected row: the bucket time in Fmt, then A, then A*10.
            Dim Bucket = Function(Fmt As String, Minutes As Integer, A As Integer) Format(T0.AddMinutes(Minutes), Fmt) & "|" & A & "|" & A * 10

            ProgramFixture.OnUI(Sub() ProgramFixture.Main.歷史資料報表ToolStripMenuItem.PerformClick())
            Dim Tree As New List(Of String)
            ProgramFixture.OnUI(Sub()
                                    Dim Root = DataLog.My.MyProject.Forms.frmHisReport.MyTree.Nodes(0)
                                    Tree.Add(Root.Text)
                                    Tree.AddRange(Root.Nodes.Cast(Of TreeNode).Select(Function(n) n.ToolTipText & ":" & n.Text))
                                End Sub)
            Assert.Equal("測點資料表", Tree(0))
            Assert.Contains(Ids(0) & ":歷史測點1", Tree)
            ' Avg with 5-minute buckets works out as follows. Bucket 0 holds minutes 0 and 1, so
            ' (2+6)/2 = 4. Bucket 5 holds only 10. That gives the rows "…|4|40" and "…|10|100".
            Assert.Empty(Search("數值報表", "Avg", "5分", False))
            Assert.Equal(Of String)({"時間", "Value1", "Value2"}, Cols)
            Assert.Equal(Of String)({Bucket("yyyy/MM/dd HH:mm", 0, 4), Bucket("yyyy/MM/dd HH:mm", 5, 10)}, Rows)
            Assert.Contains("FieldName: 歷史測點1, 歷史測點2", Line)
            Assert.Contains("HH: 51, 52   ", Line)
            Assert.EndsWith("LL: 1, 2", Line)
            ' Max with a 10-minute bucket puts all three samples in one row, max(2,6,10) = 10. The
            ' trend report's parameter line has no HH part.
            Search("趨勢圖報表", "Max", "10分", False)
            Assert.Equal(Of String)({Bucket("yyyy/MM/dd HH:mm", 0, 10)}, Rows)
            Assert.Equal(Of String)({"時間", "Value1", "Value2"}, Cols)
            Assert.DoesNotContain("HH:", Line)
            ' A 60-minute bucket is labeled at the whole hour, formatted HH:00. T0 is a whole
            ' hour, and Min gives 2.
            Search("數值報表", "Min", "60分", False)
            Assert.Equal(Of String)({Bucket("yyyy/MM/dd HH:00", 0, 2)}, Rows)
            ' With all boxes checked, 11 tags times 2 columns gives 22 columns, which is over the
            ' limit. The result is one message and no rows.
            Assert.Equal("欄位數超過20個以上!", Assert.Single(Search("數值報表", "Max", "1分", True)))
            Assert.Empty(Rows)
        Finally
            ' The form is closed, the tags are un-logged and the tags are deleted even when an
            ' assert fails, so later tests see the original tag set.
            ProgramFixture.OnUI(Sub() DataLog.My.MyProject.Forms.frmHisReport.Close())
            ProgramFixture.SetLogged(Ids, False)
            For Each T In Tags
                ProgramFixture.DeleteTag(T)
            Next
        End Try
    End Sub

    <Fact>
    Public Sub HistorySearchOverATableWithNoLoggedTagShowsItsError()
        ' Checks only the root and searches without setting any other option. Exactly one message
        ' is expected, and the form closes inside the same UI action.
        Assert.Single(ProgramFixture.OnUIMsg(Sub()
                                                 ProgramFixture.Main.歷史資料報表ToolStripMenuItem.PerformClick()
                                                 Dim F = DataLog.My.MyProject.Forms.frmHisReport
                                                 F.MyTree.Nodes(0).Checked = True
                                                 F.btnSearch.PerformClick()
                                                 F.Close()
                                             End Sub))
    End Sub
End Class
