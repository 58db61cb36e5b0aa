''' <summary>
''' Remotable hub whose public fields carry tag and alarm counts, HTTP SMS settings, the phone list
''' and the SMS COM port. Each method only raises the matching event with the same arguments, so the
''' real work of changing phone lists, sending SMS, logging, editing users, setting tags or loading
''' SysDT happens in whichever handler the owning process attached. When no handler is attached, a
''' call has no effect. Because the class derives from MarshalByRefObject, remote callers reach it
''' through a proxy, and the events fire in the process that holds the instance.
''' </summary>
<Serializable()> _
Public Class clsSysTem
    Inherits MarshalByRefObject
    Public TagCount As Integer
    Public AlarmCount As Integer

    Public SmsUrl As String
    Public SmsUserid As String
    Public SmsPassword As String

    Public TelList() As String
    Public SMSCOMPort As String
    Public Event SetTelListEvent(ByVal TelList() As String, ByVal GroupID As Int16, ByVal LoginName As String)
    Public Event SendCOMSMSMsgEvent(ByVal Msg As String, ByVal Tel As String)
    Public Event SendHttpSMSMsgEvent(ByVal Msg As String, ByVal Tel As String)
    Public Event RecordEvents(ByVal EventMsg As String, ByVal State As String, ByVal Remark As String, ByVal LoginName As String)
    Public Event SetTagEvent(ByVal ID As String, ByVal LoginName As String)
    Public Event NewUserEvent(ByVal ID As String, ByVal PWD As String, ByVal Name As String, ByVal Position As String, ByVal LoginName As String)
    Public Event SaveUserEvent(ByVal OldID As String, ByVal ID As String, ByVal PWD As String, ByVal Name As String, ByVal Position As String, ByVal LoginName As String)
    Public Event DelUserEvent(ByVal ID As String, ByVal LoginName As String)
    Public Event LoadSysDTEvent(ByVal SQLStr As String)
    Public Property SysDT As DataTable
    Public Sub SetTelList(ByVal TelList() As String, ByVal GroupID As Int16, ByVal LoginName As String)
        RaiseEvent SetTelListEvent(TelList, GroupID, LoginName)
    End Sub
    Public Sub SendCOMSMSMsg(ByVal Msg As String, ByVal Tel As String)
        RaiseEvent SendCOMSMSMsgEvent(Msg, Tel)

    End Sub
    Public Sub SendHttpSMSMsg(ByVal Msg As String, ByVal Tel As String)
        RaiseEvent SendHttpSMSMsgEvent(Msg, Tel)

    End Sub
    ''' <summary>
    ''' The method name differs from the RecordEvents event because Visual Basic does not allow an
    ''' event and a method in one class to share a name.
    ''' </summary>
    Public Sub Record_Events(ByVal EventMsg As String, ByVal State As String, ByVal Remark As String, ByVal LoginName As String)
        RaiseEvent RecordEvents(EventMsg, State, Remark, LoginName)

    End Sub
    Public Sub SetTag(ByVal ID As String, ByVal LoginName As String)
        RaiseEvent SetTagEvent(ID, LoginName)

    End Sub
    Public Sub NewUser(ByVal ID As String, ByVal PWD As String, ByVal Name As String, ByVal Position As String, ByVal LoginName As String)
        RaiseEvent NewUserEvent(ID, PWD, Name, Position, LoginName)

    End Sub
    Public Sub SaveUser(ByVal OldID As String, ByVal ID As String, ByVal PWD As String, ByVal Name As String, ByVal Position As String, ByVal LoginName As String)
        RaiseEvent SaveUserEvent(OldID, ID, PWD, Name, Position, LoginName)

    End Sub
    Public Sub DelUser(ByVal ID As String, ByVal LoginName As String)
        RaiseEvent DelUserEvent(ID, LoginName)

    End Sub
    ''' <summary>
    ''' Passes the SQL text unchanged to the handler; this class never touches SysDT itself.
    ''' </summary>
    Public Sub LoadSysDT(ByVal SQLStr As String)
        RaiseEvent LoadSysDTEvent(SQLStr)
    End Sub
End Class
