Imports System.Runtime.Remoting
''' <summary>
''' One monitored point: its driver link, its value, its alarm thresholds and its alarm state.
''' Setting TagValue re-runs ChkAlarm, which updates tmpAlarmStatus. AlarmStatus is a separate value
''' set from outside, and each change to it raises AlarmStatusChange.
''' </summary>
<Serializable()> _
Public Class clsTag

    Inherits MarshalByRefObject


    Public ID As String
    Public DriverID As String
    Public TagName As String
    Public ConnStr As String
    Public Property DescName As String
    Public Unit As Single
    Public UnitName As String
    Public DataMode As String
    Public DataType As String
    Public Length As Byte
    Public strdecimal As String
    ''' <summary>
    ''' Acts only on a real change. ChkAlarm runs before TagValueChange, so handlers already see the
    ''' new tmpAlarmStatus and AlarmChgTime.
    ''' </summary>
    Public Property TagValue As String
        Get
            Return _TagValue
        End Get
        Set(ByVal value As String)
            If _TagValue <> value Then
                _TagValue = value
                ChkAlarm()
                RaiseEvent TagValueChange(Me)
            End If
        End Set
    End Property
    ''' <summary>
    ''' The integer 0 is stored as the string "0", so a first assignment of "0" raises no event.
    ''' </summary>
    Dim _TagValue As String = 0

    '資料更新事件(不一定與資料庫同步)
    Public Event TagValueChange(ByVal Tag As clsTag)


    '設定目標值事件
    Public Event SetTagValue(ByVal SelTagI As clsTag, ByVal Value As Object)



    ''' <summary>
    ''' Leaves TagValue unchanged; the handler is expected to write Value to the target.
    ''' </summary>
    Public Sub SetValue(ByVal Value As Object)
        RaiseEvent SetTagValue(Me, Value)
    End Sub

    '警報閥值
    Public AlarmYN As Boolean
    Public SMSYN As Boolean
    Public VoiceID As String
    Public AlarmDelayTime As UInt16
    Public HH As Single
    Public LL As Single
    Public HTime As String
    Public AlarmChgTime As Date
    Public AckTime As String
    Public AlarmValue As String

    '警報狀態改變事件(與資料庫同步)
    Public Event AlarmStatusChange(ByVal Tag As clsTag)


    '警報狀況
    'Alarm : 警報啟動顯示
    'HH: 高高警報
    'LL: 低低警報
    Public Property AlarmStatus As String
        Get
            Return _AlarmStatus
        End Get
        Set(ByVal value As String)
            ' Only the value "H" stamps HTime. The "yyy" pattern still prints the full year, for
            ' example 2024.
            If _AlarmStatus <> value Then
                _AlarmStatus = value
                If value = "H" Then
                    HTime = Format(Now, "yyy/MM/dd HH:mm:ss")
                End If
                RaiseEvent AlarmStatusChange(Me)
            End If
        End Set
    End Property
    Dim _AlarmStatus As String

    '警報設定事件
    Public Event AlarmSetEvent(ByVal Tag As clsTag, ByVal LoginName As String)
    '警報解除事件
    Public Event AlarmAckEvent(ByVal Tag As clsTag)
    Public AckUser As String

    Public SMSTime As Date
    Public ReSendSMSTime As Int32
    '加警報狀況改變事件

    Public Event AlarmYNChangeEvent()

    Private _tmpAlarmStatus As String

    ''' <summary>
    ''' Stores only changes between empty and non-empty, and stamps AlarmChgTime with each one. A
    ''' direct change from "HH" to "LL" is ignored, so "HH" and its time remain. In Visual Basic,
    ''' comparing Nothing with "" counts as equal, so the initial Nothing behaves as "".
    ''' </summary>
    Public Property tmpAlarmStatus As String
        Get
            Return _tmpAlarmStatus
        End Get
        Set(ByVal value As String)
            If _tmpAlarmStatus <> value Then
                If (value = "" And _tmpAlarmStatus <> "") Or (value <> "" And _tmpAlarmStatus = "") Then
                    AlarmChgTime = Now
                    _tmpAlarmStatus = value
                End If

            End If
        End Set

    End Property

    ''' <summary>
    ''' With HH=80 and LL=10, a value of "85" gives "HH", "5" gives "LL", and "50" gives "". HH is
    ''' tested first. A non-numeric value makes CDbl throw, and the previous tmpAlarmStatus is kept.
    ''' </summary>
    Sub ChkAlarm()
        Try
            If Not AlarmYN Then
                tmpAlarmStatus = ""
                Exit Sub
            End If
            If CDbl(TagValue) > HH Then
                tmpAlarmStatus = "HH"
                Exit Sub
            End If
            If CDbl(TagValue) < LL Then
                tmpAlarmStatus = "LL"
                Exit Sub
            End If
            tmpAlarmStatus = ""

        Catch ex As Exception

        End Try

    End Sub

    '警報設定
    Sub AlarmSet(ByVal LoginName As String)
        RaiseEvent AlarmSetEvent(Me, LoginName)
    End Sub

    '警報複歸
    Sub AlarmACK(ByVal LoginName As String)
        ' AckUser is set before the event so handlers can read who acknowledged the alarm.
        AckUser = LoginName
        RaiseEvent AlarmAckEvent(Me)
    End Sub

End Class
