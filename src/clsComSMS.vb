Imports System.IO.Ports

''' <summary>
''' Serial port subclass that queues SMS texts and sends them through an AT-command modem in PDU
''' mode. NewMsg appends to MsgList from any caller, while the Run thread started by Initial sends
''' the head of the list through SendMsg and SendCmd.
''' </summary>
Public Class clsComSMS
    Inherits SerialPort
    Implements ISMS

    '輸入緩衝
    Dim InputMsg As String

    '狀態指示

    Dim NowState As String = "Ready"

    '傳輸時間控制(含逾時)
    Dim SendTime As Date
    Const TimeOutSec As Integer = 3

    ''' <summary>
    ''' One queued message: the destination number and the text to send.
    ''' </summary>
    Structure SMSMsg_Type
        Dim Tel As String
        Dim Msg As String
    End Structure
    ''' <summary>
    ''' Shared by NewMsg callers and the Run thread. Adds and removals lock the list, and only Run
    ''' removes items, so the head item it reads stays the same until Run removes it.
    ''' </summary>
    Dim MsgList As New List(Of SMSMsg_Type)
    ''' <summary>
    ''' Failed attempts for the current head message; it is reset to 0 whenever that message leaves
    ''' the list.
    ''' </summary>
    Dim TryCount As Integer
    Dim _ConnState As Boolean
    Dim _NowState As String

    ''' <summary>
    ''' Port must be set before this call. The port is only configured here; SendMsg and SendCmd
    ''' open it on first use.
    ''' </summary>
    Public Sub Initial() Implements ISMS.Initial
        Try
            If Me.IsOpen = True Then
                Me.Close()
            End If

            Me.PortName = Port
            Me.DtrEnable = True
            Me.RtsEnable = True
            Me.BaudRate = 9600
            Me.Parity = Parity.None
            Me.DataBits = 8
            Me.StopBits = StopBits.One

            ' A background thread does not keep the process alive when the application exits.
            Dim Thread As New Threading.Thread(AddressOf Run)
            Thread.IsBackground = True
            Thread.Start()
        Catch ex As Exception
            RecordEvents("簡訊發送", "發送失敗", ex.Message, "")
        End Try
    End Sub
    ''' <summary>
    ''' Builds an SMS-SUBMIT PDU, then runs four AT commands in order. Each must see its expected
    ''' reply within 10000 ms. The first failing step is logged by name and the function falls
    ''' through, returning False; exceptions are also logged and return False.
    ''' </summary>
    Public Function SendMsg(ByVal SMS As SMSMsg_Type) As Boolean
        Dim PDUStr As String = Nothing

        Dim Header As String = "0011000C91"
        Dim Length As String
        Dim Msg As String
        Msg = ConvterUnicode(SMS.Msg)
        ' Msg holds two hex characters per octet, so half its length is the user-data octet count.
        ' For example, "AB" becomes 8 hex characters, 4 octets, which is written as "04".
        Length = Hex(Len(Msg) / 2)
        Try
            If Me.IsOpen = False Then Me.Open()
            ' The first character of Tel is dropped and the next 9 are kept after "886", giving
            ' the 12 digits that the header's 0C declares. For example, "0912345678" becomes
            ' "886912345678" and is sent as "889621436587". In "000800", the 08 selects UCS2 text.
            PDUStr = Header & ConvterTelStr("886" & Mid(SMS.Tel, 2, 9)) & "000800" & Length.PadLeft(2, "0") & Msg
            'AT+GMI、ATZ first   先這4行是為了等待自己拉ds 使兩邊速率一致 不然對不到
            If SendCmd("AT+CGMI" & vbCr & vbLf, 10000, "OK") Then
                If SendCmd("ATZ" & vbCr & vbLf, 10000, vbCr & vbLf) Then
                    If SendCmd("AT+CMGF=0" & vbCr, 10000, "OK") Then
                        ' Counts PDU octets and subtracts 1, because the leading "00" SMSC octet
                        ' is excluded from the CMGS length. For example, a two-character text
                        ' gives 5+6+3+1+4 = 19 octets, so the command is AT+CMGS=18.
                        If SendCmd("AT+CMGS=" & System.Text.Encoding.Default.GetByteCount(PDUStr) / 2 - 1 & vbCr, 10000, ">") Then
                            ' Chr(&H1A) is Ctrl-Z, which ends PDU input after the ">" prompt.
                            If SendCmd(PDUStr & Chr(&H1A), 10000, "OK") Then
                                RecordEvents("簡訊發送", "發送成功", SMS.Msg & "," & SMS.Tel, "")
                                Return True
                            Else
                                RecordEvents("簡訊發送", "發送失敗", SMS.Msg & "," & SMS.Tel, "")
                            End If
                        Else
                            RecordEvents("簡訊發送", "AT+CMGS=" & System.Text.Encoding.Default.GetByteCount(PDUStr) / 2 - 1 & "失敗", SMS.Msg & "," & SMS.Tel, "")
                        End If
                    Else
                        RecordEvents("簡訊發送", "AT+CMGF=0失敗", SMS.Msg & "," & SMS.Tel, "")
                    End If
                Else
                    RecordEvents("簡訊發送", "ATZ失敗", SMS.Msg & "," & SMS.Tel, "")
                End If
            Else
                RecordEvents("簡訊發送", "AT+CGMI失敗", SMS.Msg & "," & SMS.Tel, "")
            End If
        Catch ex As Exception
            RecordEvents("簡訊發送", "發送失敗", ex.Message, "")
        End Try
    End Function
    ''' <summary>
    ''' Swaps each pair of characters into semi-octet order, so "886912" becomes "889621". Only
    ''' Length \ 2 pairs are processed, so an odd last character is left out.
    ''' </summary>
    Public Function ConvterTelStr(ByVal Tel As String) As String
        Dim Result As String = ""
        Try
            For I As Integer = 1 To Tel.Length \ 2
                Result &= Mid(Tel, I * 2, 1)
                Result &= Mid(Tel, I * 2 - 1, 1)
            Next
        Catch ex As Exception

        End Try
        Return Result
    End Function
    ''' <summary>
    ''' Reads the text as UTF-16LE bytes and writes each code unit as four hex digits with the high
    ''' byte first. For example, "A" (bytes 41 00) becomes "0041".
    ''' </summary>
    Public Function ConvterUnicode(ByVal Msg As String) As String
        Dim I As Int16
        Dim High, Low As String
        Dim Result As String = ""
        Dim B() As Byte

        B = System.Text.Encoding.Unicode.GetBytes(Msg)
        For I = 0 To B.Length / 2 - 1
            High = Hex(B(I * 2 + 1)).PadLeft(2, "0")
            Low = Hex(B(I * 2)).PadLeft(2, "0")
            Result &= High & Low
        Next
        Return Result
    End Function
    ''' <summary>
    ''' Returns True as soon as strComp appears anywhere in the reply text gathered since Cmd was
    ''' written. A timeout or an exception leaves the default False. mSec is an Int16, so waits are
    ''' capped at 32767 ms.
    ''' </summary>
    Public Function SendCmd(ByVal Cmd As String, ByVal mSec As Int16, ByVal strComp As String) As Boolean
        Dim SendNow As Date = Now
        Try
            If Me.IsOpen = False Then Me.Open()

            NowState = "Sending"
            ' Clears old replies so an earlier "OK" cannot satisfy this command.
            InputMsg = ""
            Me.DiscardInBuffer()
            Me.DiscardOutBuffer()

            Me.Write(Cmd)
            Do While (Now - SendNow).TotalMilliseconds <= mSec
                If Me.BytesToRead > 0 Then
                    InputMsg &= Me.ReadExisting
                End If

                If InStr(InputMsg, strComp) > 0 Then
                    Return True
                End If
                Application.DoEvents()
                Threading.Thread.Sleep(1)
            Loop

        Catch ex As Exception

        End Try
        ' Reached only on timeout or exception; the success path returns before this line and
        ' leaves NowState at "Sending".
        NowState = "Ready"
    End Function

    ''' <summary>
    ''' Runs forever, because Loop Until 1 = 0 never ends. Each failure adds 1 to TryCount and
    ''' pauses. After the fourth failure TryCount is 4, and the next pass drops the message without
    ''' sending it, so each message gets at most four attempts.
    ''' </summary>
    Public Sub Run()
        Do
            Try
                If MsgList IsNot Nothing AndAlso MsgList.Count > 0 Then
                    If TryCount > 3 Then
                        TryCount = 0
                        SyncLock MsgList
                            MsgList.RemoveAt(0)
                        End SyncLock
                    Else
                        If SendMsg(MsgList(0)) = True Then
                            TryCount = 0
                            SyncLock MsgList
                                MsgList.RemoveAt(0)
                            End SyncLock
                        Else
                            TryCount += 1
                            DelayTime(1000)
                        End If
                    End If

                End If
            Catch ex As Exception

            End Try
            Application.DoEvents()
            Threading.Thread.Sleep(1)
        Loop Until 1 = 0
    End Sub
    Private Sub clsComSMS_PinChanged(ByVal sender As Object, ByVal e As System.IO.Ports.SerialPinChangedEventArgs) Handles MyBase.PinChanged
        Dim CD As Boolean
        Try
            CD = Me.CtsHolding

        Catch ex As Exception

        End Try
    End Sub
    Public Property Connstr As String Implements ISMS.Connstr

    Public Property Desc As String Implements ISMS.Desc

    Public Property ID As Integer Implements ISMS.ID

    Public Property Name As String Implements ISMS.Name
    ''' <summary>
    ''' Returns at once after queuing. Whether the send succeeds shows up only in RecordEvents,
    ''' never to the caller.
    ''' </summary>
    Public Sub NewMsg(ByVal Msg As String, ByVal Tel As String)
        Try
            Dim T As New SMSMsg_Type
            T.Tel = Tel
            T.Msg = Msg
            SyncLock MsgList
                MsgList.Add(T)
            End SyncLock
        Catch ex As Exception

        End Try

    End Sub
    Public Property Port As String Implements ISMS.Port

    Public Property SMSType As String Implements ISMS.SMSType

    ''' <summary>
    ''' Alarm and un-alarm messages are queued the same way; nothing tells them apart.
    ''' </summary>
    Public Sub SendAlarmMsg(ByVal Msg As String, ByVal Tel As String) Implements ISMS.SendAlarmMsg
        NewMsg(Msg, Tel)
    End Sub
    Public Sub SendUNAlarmMsg(ByVal Msg As String, ByVal Tel As String) Implements ISMS.SendUNAlarmMsg
        NewMsg(Msg, Tel)
    End Sub

End Class
