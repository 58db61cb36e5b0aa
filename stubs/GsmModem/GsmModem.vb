Imports System.IO
Imports System.Text

''' <summary>
''' Stand-in for the GSM modem that DataLog's clsComSMS (src/clsComSMS.vb) drives on its serial
''' port. Run as `GsmModem.exe &lt;pty device&gt; &lt;log file&gt;`. It answers AT+CGMI, ATZ,
''' AT+CMGF=0 and AT+CMGS=&lt;n&gt; (PDU mode, with the "&gt; " prompt), reads the PDU up to
''' Ctrl-Z, decodes the destination number (semi-octets) and the UCS2 text, appends a line
''' "time, tab, number, tab, text" to the log file and replies +CMGS: &lt;reference&gt; and OK.
''' </summary>
Module GsmModem
    Dim Rx As FileStream, Tx As FileStream

    Sub Main(ByVal Args() As String)
        Rx = New FileStream(Args(0), FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
        Tx = New FileStream(Args(0), FileMode.Open, FileAccess.Write, FileShare.ReadWrite)
        Dim Line As New StringBuilder, Ref As Integer, B As Integer
        Do
            B = Rx.ReadByte()
            If B < 0 Then Exit Do
            If B = 10 Then Continue Do
            If B <> 13 Then Line.Append(ChrW(B)) : Continue Do
            Dim Cmd As String = Line.ToString.Trim.ToUpper
            Line.Clear()
            If Cmd = "" Then Continue Do
            If Cmd = "AT+CGMI" Then
                Reply(vbCrLf & "GSM MODEM STAND-IN" & vbCrLf & vbCrLf & "OK" & vbCrLf)
            ElseIf Cmd = "ATZ" OrElse Cmd = "AT+CMGF=0" Then
                Reply(vbCrLf & "OK" & vbCrLf)
            ElseIf Cmd.StartsWith("AT+CMGS=") AndAlso IsNumeric(Cmd.Substring(8)) Then
                Reply(vbCrLf & "> ")
                Dim Pdu As New StringBuilder
                Do
                    B = Rx.ReadByte()
                    If B < 0 Then Exit Sub
                    If B = &H1A Then Exit Do
                    If B > 32 Then Pdu.Append(ChrW(B))
                Loop
                Try
                    Dim Sms As String = Decode(Pdu.ToString, CInt(Cmd.Substring(8)))
                    File.AppendAllText(Args(1), Format(Now, "yyyy/MM/dd HH:mm:ss") & vbTab & Sms & vbLf, New UTF8Encoding(False))
                    Ref = (Ref + 1) Mod 256
                    Reply(vbCrLf & "+CMGS: " & Ref & vbCrLf & vbCrLf & "OK" & vbCrLf)
                Catch ex As Exception
                    Console.Error.WriteLine("GsmModem: bad PDU " & Pdu.ToString & ": " & ex.Message)
                    Reply(vbCrLf & "+CMS ERROR: 304" & vbCrLf)
                End Try
            Else
                Reply(vbCrLf & "ERROR" & vbCrLf)
            End If
        Loop
    End Sub

    Sub Reply(ByVal Text As String)
        Dim Bytes() As Byte = Encoding.ASCII.GetBytes(Text)
        Tx.Write(Bytes, 0, Bytes.Length)
        Tx.Flush()
    End Sub

    ''' <summary>
    ''' An SMS-SUBMIT PDU (SMSC part first) whose TPDU is Octets long, to "number, tab, text".
    ''' </summary>
    Function Decode(ByVal Pdu As String, ByVal Octets As Integer) As String
        Dim B(Pdu.Length \ 2 - 1) As Byte
        For I As Integer = 0 To B.Length - 1
            B(I) = Convert.ToByte(Pdu.Substring(I * 2, 2), 16)
        Next
        Dim P As Integer = 1 + B(0)
        If Pdu.Length Mod 2 <> 0 OrElse B.Length - P <> Octets Then Throw New Exception("length is not " & Octets)
        Dim First As Byte = B(P), Digits As Integer = B(P + 2), Toa As Byte = B(P + 3)
        P += 4
        Dim Number As New StringBuilder(If(Toa = &H91, "+", ""))
        For I As Integer = 0 To Digits - 1
            Number.Append("0123456789*#abcF"(If(I Mod 2 = 0, B(P + I \ 2) And 15, B(P + I \ 2) >> 4)))
        Next
        P += (Digits + 1) \ 2
        Dim Dcs As Byte = B(P + 1)
        P += 2 + {0, 7, 1, 7}((First >> 3) And 3)
        Dim Length As Integer = B(P)
        If (Dcs And &HC) <> 8 OrElse P + 1 + Length <> B.Length Then Throw New Exception("not UCS2 text of length " & Length)
        Return Number.ToString & vbTab & Encoding.BigEndianUnicode.GetString(B, P + 1, Length)
    End Function
End Module
