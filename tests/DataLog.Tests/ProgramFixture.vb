Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts DataLog once for every test the way the exe does, through My.Application.Run
''' (MyApplication_Startup, then frmMain), on a UI thread of its own. Application.StartupPath is
''' the test output folder, where the build leaves a fresh DataLog.mdb.
''' </summary>
Public Class ProgramFixture
    Public Shared Main As DataLog.frmMain

    Public Sub New()
        If Main IsNot Nothing Then Exit Sub
        Dim UI As New Thread(Sub() DataLog.My.MyProject.Application.Run(New String() {}))
        UI.SetApartmentState(ApartmentState.STA)
        UI.IsBackground = True
        UI.Start()
        If Not WaitFor(Function() Application.OpenForms.OfType(Of DataLog.frmMain).Any(Function(f) f.Visible), 60) Then
            Throw New TimeoutException("frmMain did not show")
        End If
        Main = Application.OpenForms.OfType(Of DataLog.frmMain).First
        ' The tags the tests add go under one command, function 03 on registers 0 to 9.
        If SysRows("select * from CommandList").Rows.Count = 0 Then
            CmdEdit(Sub(F)
                        Fill(F, "讀取命令", 3, 0, 10)
                        F.btnNew.PerformClick()
                    End Sub)
        End If
    End Sub

    ''' <summary>Opens 通訊命令編輯 from the menu, runs the action on the form and returns the MsgBox texts.</summary>
    Public Shared Function CmdEdit(ByVal Action As Action(Of DataLog.frmCmdEdit_ModbusRTU)) As List(Of String)
        Return OnUIMsg(Sub()
                           Main.ToolStripMenuItem4.PerformClick()
                           Dim F = DataLog.My.MyProject.Forms.frmCmdEdit_ModbusRTU
                           Action(F)
                           F.Close()
                       End Sub)
    End Function

    Public Shared Sub Fill(ByVal F As DataLog.frmCmdEdit_ModbusRTU, ByVal Desc As String, ByVal Fn As Integer, ByVal Address As Integer, ByVal Length As Integer)
        F.txtDescName.Text = Desc
        F.txtSlaveID.Text = "1"
        F.cbFunction.SelectedIndex = Fn - 1
        F.txtAddress.Text = Address
        F.txtLength.Text = Length
    End Sub

    ''' <summary>Picks the command in the list as a click does, so the fields show it.</summary>
    Public Shared Sub Pick(ByVal F As DataLog.frmCmdEdit_ModbusRTU, ByVal Index As String)
        F.ListBox1.SelectedIndex = F.ListBox1.Items.Cast(Of DataRowView).ToList.FindIndex(Function(r) CStr(r("index")) = Index)
        Click(F.ListBox1)
    End Sub

    ''' <summary>Raises the control's Click, as a mouse click on a picked list row does.</summary>
    Public Shared Sub Click(ByVal C As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(C, {EventArgs.Empty})
    End Sub

    ''' <summary>Runs the action on the program's UI thread, where its default form instances live.</summary>
    Public Shared Sub OnUI(ByVal Action As Action)
        Main.Invoke(Action)
    End Sub

    ''' <summary>Runs the action on the UI thread, closes every MsgBox it opens and returns their texts.</summary>
    Public Shared Function OnUIMsg(ByVal Action As Action) As List(Of String)
        Dim Texts As New List(Of String)
        OnUI(Sub()
                 Dim Closer As New System.Windows.Forms.Timer With {.Interval = 100}
                 AddHandler Closer.Tick, Sub()
                                             For Each Box In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType.Name = "MessageBoxForm").ToList
                                                 Texts.Add(Box.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Box))
                                                 Box.Close()
                                             Next
                                         End Sub
                 Closer.Start()
                 Try
                     Action()
                 Finally
                     Closer.Dispose()
                 End Try
             End Sub)
        Return Texts
    End Function

    Public Shared Function WaitFor(ByVal Condition As Func(Of Boolean), ByVal Seconds As Double) As Boolean
        Dim Until As Date = Now.AddSeconds(Seconds)
        Do
            If Condition() Then Return True
            Thread.Sleep(50)
        Loop While Now < Until
        Return Condition()
    End Function

    ''' <summary>Rows of a query on DataLog.mdb.</summary>
    Public Shared Function SysRows(ByVal Sql As String) As DataTable
        Return DataLog.modDataBase.Get_DataTableSys(Sql)
    End Function

    ''' <summary>
    ''' Adds a tag through 測點設定 (frmTagEdit's 新增) the way a user does, and returns it. Mode is
    ''' "AI" or "DI"; for DI, Address is the register and Bit the bit.
    ''' </summary>
    Public Shared Function AddTag(ByVal Desc As String, ByVal Mode As String, ByVal Address As String, Optional ByVal HH As Single = 100, Optional ByVal LL As Single = 0, Optional ByVal AlarmYN As Boolean = False, Optional ByVal SMSYN As Boolean = False, Optional ByVal DataType As String = "UInt16", Optional ByVal Bit As Integer = 0, Optional ByVal Delay As Integer = 0, Optional ByVal AlarmMode As String = "ON") As DataLog.clsTag
        Dim Before As Integer = DataLog.modTag.Taglist.Count
        OnUIMsg(Sub()
                    Dim F As DataLog.frmTagEdit = DataLog.My.MyProject.Forms.frmTagEdit
                    F.Dispose()
                    F = DataLog.My.MyProject.Forms.frmTagEdit
                    F.Show()
                    If F.cbCmdList.Items.Count > 0 Then F.cbCmdList.SelectedIndex = 0
                    F.txtDescName.Text = Desc
                    F.chkAlarmYN.Checked = AlarmYN
                    F.chkSMSYN.Checked = SMSYN
                    F.txtAlarmDelayTime.Text = Delay
                    F.cbDataMode.Text = Mode
                    F.ShowUC()
                    If Mode = "AI" Then
                        Dim Panel As DataLog.UCTagAI = F.GroupBox1.Controls(0)
                        Panel.txtTagName.Text = Address
                        Panel.txtHH.Text = HH
                        Panel.txtLL.Text = LL
                        Panel.txtUnit.Text = "1"
                        Panel.txtUnitName.Text = ""
                        Panel.txtStrdecimal.Text = "0"
                        Panel.cbDataType.Text = DataType
                    Else
                        Dim Panel As DataLog.UCTagDI = F.GroupBox1.Controls(0)
                        Panel.txtTagName.Text = Address
                        Panel.cbAlarmMode.Text = AlarmMode
                        Panel.cbBit.Text = Bit
                        Panel.txtOFFUnitName.Text = "OFF"
                        Panel.txtONUnitName.Text = "ON"
                    End If
                    F.btnNew.PerformClick()
                    F.Close()
                End Sub)
        If DataLog.modTag.Taglist.Count = Before Then Throw New InvalidOperationException("測點新增失敗")
        Return DataLog.modTag.Taglist(DataLog.modTag.Taglist.Count)
    End Function

    ''' <summary>Deletes a tag through 測點設定 (frmTagEdit's 刪除).</summary>
    Public Shared Sub DeleteTag(ByVal Tag As DataLog.clsTag)
        OnUIMsg(Sub()
                    Dim F As DataLog.frmTagEdit = DataLog.My.MyProject.Forms.frmTagEdit
                    F.Dispose()
                    F = DataLog.My.MyProject.Forms.frmTagEdit
                    F.Show()
                    For i As Integer = 0 To F.ListBox1.Items.Count - 1
                        If CStr(F.ListBox1.Items(i)("index")) = Tag.ID Then F.ListBox1.SelectedIndex = i
                    Next
                    F.btnDel.PerformClick()
                    F.Close()
                End Sub)
    End Sub

    ''' <summary>Checks or unchecks the tags in 測點記錄設定, saves, and adds missing columns.</summary>
    Public Shared Sub SetLogged(ByVal Ids As IEnumerable(Of String), ByVal Logged As Boolean)
        ProgramFixture.OnUIMsg(Sub()
                                   ProgramFixture.Main.測點記錄設定ToolStripMenuItem.PerformClick()
                                   Dim F = DataLog.My.MyProject.Forms.frmDataTableEdit
                                   For Each R As DataGridViewRow In F.dgvTagList.Rows
                                       If Ids.Contains(CStr(R.Cells(0).Value)) Then R.Cells(1).Value = Logged
                                   Next
                                   F.btnTagSet.PerformClick()
                                   F.btnRebuildField.PerformClick()
                                   F.Close()
                               End Sub)
    End Sub
End Class

<CollectionDefinition("Program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of ProgramFixture)
End Class
