Imports System.IO.Ports

''' <summary>
''' The common base of the serial-port drivers (clsComRTU inherits it). Commands, reply buffers
''' and tags are all keyed by command ID and kept in the same order, so ReadValue can poll them by
''' position (from 1).
''' </summary>
Public Class clsComClient
    Inherits SerialPort
    Implements IDriver

    '命令、回應緩衝、各命令的測點(Collection of clsTag,以測點 ID 為鍵)
    Public CommandCollection As New Collection
    Public ReceivedCollection As New Collection
    Public MyTagList As New Collection
    Public CommandState As New Collection

    '狀態指示
    Public NowCmdID As Integer
    Public NowMode As String = "R"
    Public NowState As String = "Ready"

    Dim ReadThread As Threading.Thread
    Dim _ConnState As Boolean

    Public Property ID As Integer Implements IDriver.ID
    Public Property DriverType As String Implements IDriver.DriverType
    Public Property Name As String Implements IDriver.Name
    Public Property Port As String Implements IDriver.Port
    Public Property Connstr As String Implements IDriver.Connstr
    Public Property Desc As String Implements IDriver.Desc
    Public Property TimeOut As Integer Implements IDriver.TimeOut
    Public Property PollTime As Integer Implements IDriver.PollTime

    Public Event ConnStateChange() Implements IDriver.ConnStateChange
    Public Event TxEvent() Implements IDriver.TxEvent
    Public Event RxEvent() Implements IDriver.RxEvent

    Public Property ConnState As Boolean Implements IDriver.ConnState
        Get
            Return _ConnState
        End Get
        Set(ByVal value As Boolean)
            If _ConnState <> value Then
                _ConnState = value
                RaiseEvent ConnStateChange()
            End If
        End Set
    End Property

    Public Sub SetTX()
        RaiseEvent TxEvent()
    End Sub

    Public Sub SetRX()
        RaiseEvent RxEvent()
    End Sub

    Public Sub Initial() Implements IDriver.Initial
        Try
            Connect()
            '載入本驅動程式的命令
            Dim ada As New OleDb.OleDbDataAdapter("select * from CommandList where DriverID=? order by [Index]", SysDBConnStr)
            ada.SelectCommand.Parameters.AddWithValue("@DriverID", ID)
            Dim DT As New DataTable
            ada.Fill(DT)
            For Each Row As DataRow In DT.Rows
                Add_Command(Row("Index"), Row("CommandStr"))
            Next
            '測點掛到所屬命令下
            For Each Tag As clsTag In Taglist
                If Tag.DriverID = CStr(ID) Then Add_TagName(Tag.ConnStr, Tag.ID)
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Connstr is "baud rate,parity index,data bits,stop bits index", e.g. "9600,0,8,0".
    ''' </summary>
    Public Sub Connect() Implements IDriver.Connect
        Try
            If Me.IsOpen = True Then
                Me.Close()
            End If
            Dim str() As String = Split(Connstr, ",")
            Me.PortName = Port
            Me.BaudRate = str(0)
            Me.Parity = CInt(str(1))
            Me.DataBits = str(2)
            Me.StopBits = Choose(CInt(str(3)) + 1, StopBits.One, StopBits.OnePointFive, StopBits.Two)
        Catch ex As Exception

        End Try
    End Sub

    Public Sub ServiceStart() Implements IDriver.ServiceStart
        NowMode = "R"
        If ReadThread IsNot Nothing Then Exit Sub
        ReadThread = New Threading.Thread(AddressOf ReadValue)
        ReadThread.IsBackground = True
        ReadThread.Start()
    End Sub

    ''' <summary>
    ''' In mode "W" ReadValue sends no more commands; the port closes once the poll in progress
    ''' ends. ServiceStart lets the same thread go on polling.
    ''' </summary>
    Public Sub ServiceStop() Implements IDriver.ServiceStop
        NowMode = "W"
        While NowState = "Sending"
            DelayTime(1)
        End While
        Try
            If Me.IsOpen = True Then Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Empties the receive buffer: returns "" at once when nothing is waiting (Mono's
    ''' SerialPort.ReadExisting blocks until data arrives).
    ''' </summary>
    Public Shadows Function ReadExisting() As String
        If Me.BytesToRead = 0 Then Return ""
        Return MyBase.ReadExisting()
    End Function

    Public Overridable Sub ReadValue()
    End Sub

    Public Overridable Sub GetTagValue(ByVal CmdID As Integer)
    End Sub

    Public Overridable Sub Add_Command(ByVal ID As String, ByVal Command As String) Implements IDriver.Add_Command
    End Sub

    Public Overridable Sub Update_Command(ByVal ID As String, ByVal Command As String) Implements IDriver.Update_Command
    End Sub

    Public Sub Remove_Command(ByVal ID As String, ByVal Command As String) Implements IDriver.Remove_Command
        Try
            CommandCollection.Remove(ID)
            ReceivedCollection.Remove(ID)
            MyTagList.Remove(ID)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' TagName is the tag's ID (frmTagEdit passes SelTag.ID).
    ''' </summary>
    Public Sub Add_TagName(ByVal CommandID As String, ByVal TagName As String) Implements IDriver.Add_TagName
        Try
            MyTagList(CommandID).Add(Taglist(TagName), TagName)
        Catch ex As Exception

        End Try
    End Sub

    Public Sub Remove_TagName(ByVal CommandID As String, ByVal TagName As String) Implements IDriver.Remove_TagName
        Try
            MyTagList(CommandID).Remove(TagName)
        Catch ex As Exception

        End Try
    End Sub

    Private Function IDriver_GetValue(ByVal Connstr As String, ByVal Paramstr As String, ByVal Length As Byte) As Byte() Implements IDriver.GetValue
        Return Nothing
    End Function

    Private Sub IDriver_SetValue(ByVal Connstr As String, ByVal Paramstr As String, ByVal Length As Byte, ByVal Value As Object) Implements IDriver.SetValue
    End Sub

End Class
