''' <summary>
''' Defines the contract each driver implements: identity and configuration properties; byte reads
''' and writes addressed by a connection string, a parameter string and a byte length; adding,
''' updating and removing commands and the tag names under a command ID; lifecycle calls Initial,
''' Connect, ServiceStart and ServiceStop; timeout and poll-time settings; and events for
''' connection-state changes, transmits and receives.
''' </summary>
Public Interface IDriver
    Property ID() As Integer
    Property DriverType() As String
    Property Name() As String
    Property Port() As String
    Property Connstr() As String
    Property Desc() As String

    Function GetValue(ByVal Connstr As String, ByVal Paramstr As String, ByVal Length As Byte) As Byte()
    Sub SetValue(ByVal Connstr As String, ByVal Paramstr As String, ByVal Length As Byte, ByVal Value As Object)

    Sub Add_Command(ByVal ID As String, ByVal Command As String)
    Sub Update_Command(ByVal ID As String, ByVal Command As String)
    Sub Remove_Command(ByVal ID As String, ByVal Command As String)

    Sub Add_TagName(ByVal CommandID As String, ByVal TagName As String)
    Sub Remove_TagName(ByVal CommandID As String, ByVal TagName As String)
    Sub Initial()
    Sub Connect()
    Sub ServiceStop()
    Sub ServiceStart()

    Property ConnState() As Boolean
    Event ConnStateChange()
    Property TimeOut() As Integer
    Property PollTime() As Integer
    Event TxEvent()
    Event RxEvent()
End Interface
