''' <summary>
''' Defines the contract for a message sender: identity and configuration properties, Initial, and
''' separate alarm and un-alarm sends, each taking message text and a telephone number.
''' </summary>
Public Interface ISMS
    Property ID() As Integer
    Property SMSType() As String
    Property Name() As String
    Property Port() As String
    Property Connstr() As String
    Property Desc() As String
    Sub SendAlarmMsg(ByVal Msg As String, ByVal Tel As String)
    Sub SendUNAlarmMsg(ByVal Msg As String, ByVal Tel As String)
    Sub Initial()
End Interface
