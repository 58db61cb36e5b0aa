' Holds session and system state together with timing helpers. Setting NowTime to a new value
' calls NowTimeChange, which sets NowDBName to the current year and calls RecDataTable. GetNowTime
' drives this in an endless loop, formatting the clock to the minute, so recording runs once per
' change of minute. Load_SysSet looks up MyDriver and MySMS in the collections filled by
' Load_DriverList and Load_SMSList, so it must run after them.
Imports System.Net
Imports System.Net.Sockets
Module modSys
    Public LoginName As String = "Admin"
    Public MySystem As New clsSysTem
    Public LoginTime As Date
    Public MyIPAddress As String
    Public MyDriver As IDriver
    Public Position As String = "Admin"
    Public DepEng As String
    Private _NowTime As String
    Public Property NowTime() As String
        Get
            Return _NowTime
        End Get
        Set(ByVal Value As String)
            ' Comparing first means repeated writes of the same minute string do not trigger
            ' recording again.
            If _NowTime <> Value Then
                _NowTime = Value
                NowTimeChange()
            End If
        End Set
    End Property
    Public Sub GetNowTime()
        ' Never returns. DoEvents keeps pending window messages flowing while the loop polls the
        ' clock every millisecond.
        While True
            NowTime = Format(Now(), "yyyy/MM/dd HH:mm")
            System.Windows.Forms.Application.DoEvents()
            System.Threading.Thread.Sleep(1)
        End While
    End Sub
    Public Sub DelayTime(ByVal milSec As Integer)
        Dim StartT As Int32 = System.Environment.TickCount
        While True
            ' Exits on the first pass where at least milSec milliseconds have elapsed, for example
            ' 500. Messages are pumped while waiting, so other event handlers can run during the
            ' delay.
            If System.Environment.TickCount - StartT >= milSec Then
                Exit While
            Else
                System.Windows.Forms.Application.DoEvents()
                System.Threading.Thread.Sleep(1)
            End If
        End While
    End Sub
    Public Sub Load_SysSet()
        Dim SysView As DataView = Get_DataTableSys("select * from SysSet").DefaultView
        Try
            ' A key that is missing from either collection throws, and the exception is swallowed.
            ' Any later assignments in this block, such as DepEng, are then left unchanged.
            MyDriver = DriverList(SysView(0)("DriverName"))
            MySMS = SMSList(SysView(0)("SMSType"))
            DepEng = SysView(0)("DepEng")
        Catch ex As Exception

        End Try
    End Sub
    Public Sub Save_SysSet()
        Dim SysConn As New OleDb.OleDbConnection(SysDBConnStr)
        Dim doConn As New OleDb.OleDbDataAdapter("Select  * from SysSet", SysConn)
        Dim cmdBuilder As OleDb.OleDbCommandBuilder
        cmdBuilder = New OleDb.OleDbCommandBuilder(doConn)
        Dim dt As New DataTable()
        Dim dtSet As DataRow
        Try
            doConn.Fill(dt)
            ' Only the first SysSet row is changed, and the command builder derives the update
            ' command from the select. An empty table throws before the event is recorded, and the
            ' exception is rethrown to the caller.
            dtSet = dt.Rows(0)
            dtSet.Item("SmsComPort") = SmsComPort
            doConn.Update(dt)
            RecordEvents("簡訊機設定", "通訊埠", SmsComPort, LoginName)
        Catch ex As Exception
            Throw
        End Try
    End Sub
    Public Sub NowTimeChange()
        NowDBName = Format(Now(), "yyyy")
        RecDataTable(NowTime)
    End Sub
    Public Sub GetMyIPAddress()
        Dim iph As IPHostEntry = Dns.GetHostEntry(Dns.GetHostName())
        Dim MyAddr() As System.Net.IPAddress = iph.AddressList
        Try
            ' Keeps the first IPv4 address found; if there is none, MyIPAddress keeps its previous
            ' value.
            For i As Int16 = 0 To MyAddr.Length - 1
                If MyAddr(i).AddressFamily = AddressFamily.InterNetwork Then
                    MyIPAddress = MyAddr(i).ToString
                    Exit Sub
                End If
            Next
        Catch ex As Exception

        End Try

    End Sub
End Module
