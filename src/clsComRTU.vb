''' <summary>
''' Polls devices over a serial link with Modbus RTU frames and decodes the replies into tag values.
''' Add_Command and Update_Command turn a comma-separated hex string into a request frame and size a
''' matching reply buffer. The frame and buffer are kept under the same key in CommandCollection and
''' ReceivedCollection, beside a tag collection in MyTagList, and ReadValue and GetTagValue address
''' all three by position, so they must stay in step. ReadValue loops forever: it sends each request
''' in turn, reads the reply into its buffer in place and calls GetTagValue. SetValue sends a
''' single-register write and pauses polling through NowMode and NowState until the write ends.
''' </summary>
Public Class clsComRTU
    Inherits clsComClient
    ''' <summary>
    ''' Each field is read as hex: "01,03,00,64,00,02" gives slave 1, function 3, start register 100
    ''' and count 2. Any exception, such as a field above FF overflowing a Byte, is swallowed, so
    ''' the command may be unregistered or only partly registered.
    ''' </summary>
    Public Overrides Sub Add_Command(ByVal ID As String, ByVal Command As String)
        Dim i As Integer
        Dim data(), data1() As Byte
        Dim str() As String = Split(Command, ",")
        ReDim data(str.Length - 1)

        Try
            For i = 0 To str.Length - 1
                data(i) = Val("&H" & str(i))
            Next
            Dim RegNumber As Short
            CRC16(data)
            MyTagList.Add(New Collection, ID)
            CommandCollection.Add(data, ID)
            ' The count comes from request bytes 4 and 5, high byte first.
            RegNumber = data(4) * 256 + data(5)
            Select Case data(1)
                Case 1, 2
                    ' A coil or discrete-input reply holds address, function, byte count, one byte
                    ' per eight bits rounded up, and two CRC bytes. For 10 bits the upper bound is
                    ' 1 + 0 + 5 = 6, a 7-byte buffer.
                    ReDim data1(RegNumber \ 8 + IIf(RegNumber Mod 8 = 0, -1, 0) + 5)
                Case 3, 4
                    ' A register reply holds two bytes per register plus five framing bytes, so 2
                    ' registers give a 9-byte buffer. Any other function code leaves data1 as
                    ' Nothing.
                    ReDim data1(RegNumber * 2 - 1 + 5)
            End Select
            ReceivedCollection.Add(data1, ID)
        Catch ex As Exception

        End Try
    End Sub


    Public Overrides Sub Update_Command(ByVal ID As String, ByVal Command As String)
        Dim i As Integer
        Dim data(), data1() As Byte
        Dim str() As String = Split(Command, ",")
        ReDim data(str.Length - 1)
        Try
            For i = 0 To str.Length - 1
                data(i) = Val("&H" & str(i))
            Next
            Dim RegNumber As Short
            CRC16(data)
            ' The stored array is written in place and keeps its length; a longer frame throws,
            ' and the exception is swallowed.
            For i = 0 To data.Length - 1
                CommandCollection(ID)(i) = data(i)
            Next
            RegNumber = data(4) * 256 + data(5)
            Select Case data(1)
                Case 1, 2
                    ReDim data1(RegNumber \ 8 + IIf(RegNumber Mod 8 = 0, -1, 0) + 5)
                Case 3, 4
                    ReDim data1(RegNumber * 2 - 1 + 5)
            End Select
            ' A Collection item can't be reassigned by key, so it is removed and added again at
            ' its place, which ReadValue indexes in step with CommandCollection.
            Dim p As Integer = 1
            While ReceivedCollection(p) IsNot ReceivedCollection(ID)
                p += 1
            End While
            ReceivedCollection.Remove(ID)
            ' With three entries and p = 3, Count drops to 2 after the removal, so the buffer is
            ' appended. Otherwise it is inserted before the entry now at position p.
            If p > ReceivedCollection.Count Then ReceivedCollection.Add(data1, ID) Else ReceivedCollection.Add(data1, ID, p)
        Catch ex As Exception
        End Try
    End Sub
    Public Overrides Sub ReadValue()
        Dim BytesReceived As Integer
        Dim data() As Byte
        Dim NowTime As DateTime
        While True
            If NowMode = "R" AndAlso NowState = "Ready" Then
                NowCmdID += 1
                NowState = "Sending"
                ' NowCmdID is a 1-based position, so three commands run 1, 2, 3, 1. With no
                ' commands the lookup below throws, and the Catch clears ConnState.
                If NowCmdID > CommandCollection.Count Then NowCmdID = 1
                Try
                    If IsOpen = False Then Call Open()
                    ' Stale bytes are cleared first so that the byte count below sees only the
                    ' answer to this request.
                    Call DiscardInBuffer()
                    Call DiscardOutBuffer()
                    Call ReadExisting()
                    BytesReceived = 0
                    Write(CommandCollection(NowCmdID), 0, CommandCollection(NowCmdID).Length)
                    Call SetTX()
                    NowTime = Now
                    While (Now - NowTime).TotalMilliseconds <= TimeOut
                        ' SetValue has switched to write mode, so the cycle is dropped without
                        ' changing the connection state.
                        If NowMode = "W" Then
                            Call DiscardInBuffer()
                            Call DiscardOutBuffer()
                            Call ReadExisting()
                            Exit Try
                        End If
                        ' Only an exact byte count is accepted, and the bytes are read straight
                        ' into the buffer that GetTagValue decodes.
                        If BytesToRead = ReceivedCollection(NowCmdID).length Then
                            Call SetRX()
                            BytesReceived = BytesToRead
                            Call Read(ReceivedCollection(NowCmdID), 0, BytesToRead)
                            data = ReceivedCollection(NowCmdID)
                            ' The function byte must match the request's, so a Modbus exception
                            ' reply, which sets the function's high bit, counts as a failure.
                            If ChkCRC16(data) = True AndAlso CommandCollection(NowCmdID)(1) = ReceivedCollection(NowCmdID)(1) Then
                                ' CommandState is keyed by the command's position as a string; 0
                                ' marks a good reply and 1 a timeout.
                                If CommandState.Contains(NowCmdID) Then
                                    CommandState(CStr(NowCmdID)).TagValue = 0
                                End If
                                ConnState = True
                                Call GetTagValue(NowCmdID)
                                Exit Try
                            Else
                                ConnState = False
                            End If


                            Exit While
                        End If
                        System.Windows.Forms.Application.DoEvents()
                        System.Threading.Thread.Sleep(1)
                    End While
                    ' Success and write mode leave through Exit Try, so only a timeout or a
                    ' rejected reply reaches this check. A rejected reply leaves BytesReceived
                    ' equal to the buffer length, so only a timeout sets 1.
                    If BytesReceived = 0 Or BytesReceived <> ReceivedCollection(NowCmdID).length Then
                        If CommandState.Contains(NowCmdID) Then CommandState(CStr(NowCmdID)).TagValue = 1
                        ConnState = False
                    End If
                Catch ex As Exception
                    ConnState = False
                End Try
            End If
            ' NowState stays "Sending" through this delay, and SetValue waits on that.
            Call DelayTime(PollTime)
            NowState = "Ready"
            GC.Collect()
        End While

    End Sub
    Public Sub SetValue(ByVal Connstr As String, ByVal Paramstr As String, ByVal Length As Byte, ByVal Value As Object)
        Dim data() As Byte
        Dim NowTime, NowTime1 As DateTime
        Dim TempData() As Byte
        Try
            ReDim data(5)
            Array.Copy(CommandCollection(CInt(Connstr)), data, 6)
            data(1) = 6
            ' BitConverter gives bytes in machine order, taken here as little-endian, so index 1
            ' is the high byte: register 300 (012C) becomes 01 then 2C. CShort throws outside
            ' -32768 to 32767, and the Catch resets the mode before rethrowing.
            TempData = BitConverter.GetBytes(CShort(Paramstr))
            data(2) = TempData(1)
            data(3) = TempData(0)
            TempData = BitConverter.GetBytes(CShort(Value))
            data(4) = TempData(1)
            data(5) = TempData(0)
            ReDim Preserve data(5)
            CRC16(data)
            ' Write mode makes ReadValue drop its wait; this method then waits until the cycle
            ' finishes its delay.
            NowMode = "W"
            While NowState = "Sending"
                DelayTime(1)
            End While
            NowTime1 = Now
            ' The request is resent until TimeOut passes. Each attempt waits up to PollTime for a
            ' reply (function 06 echoes the request) that passes the CRC check; none by then throws.
            While (Now - NowTime1).TotalMilliseconds <= TimeOut
                Call DiscardInBuffer()
                Call DiscardOutBuffer()
                Call ReadExisting()
                NowTime = Now
                Call Write(data, 0, data.Length)
                While (Now - NowTime).TotalMilliseconds <= PollTime
                    ' Once a full frame's worth of bytes has arrived, all pending bytes are taken.
                    If BytesToRead >= data.Length Then
                        ReDim TempData(BytesToRead - 1)
                        Call Read(TempData, 0, TempData.Length)
                        If ChkCRC16(TempData) Then
                            GoTo ExitNow
                        End If
                    Else
                        Call DelayTime(1)
                    End If
                End While
                System.Windows.Forms.Application.DoEvents()
                System.Threading.Thread.Sleep(1)
            End While
            Throw New TimeoutException
        Catch ex As Exception
            NowMode = "R"
            NowState = "Ready"
            Throw
        End Try
' A verified reply ends up here and an exception resets the same in the Catch, so polling always
' resumes in "R" mode.
ExitNow:
        NowMode = "R"
        NowState = "Ready"

    End Sub
    Public Overrides Sub GetTagValue(ByVal CmdID As Integer)
        Dim Addr As Short
        Dim Value, i As Object
        Dim strbin As String
        Dim data() As Byte
        Dim tag As clsTag
        Try
            ' The start register comes from request bytes 2 and 3. A tag's TagName is a register
            ' number, so its data starts at (TagName - Addr) * 2 + 3, past the address, function
            ' and byte count. With Addr 100, tag 102 starts at byte 7.
            Addr = CommandCollection(CmdID)(2) * 256 + CommandCollection(CmdID)(3)
            For i = 1 To MyTagList(CmdID).Count
                ' Each tag has its own Try, so a tag that fails, such as one past the end of the
                ' reply, is skipped and the rest are still decoded.
                Try
                    tag = MyTagList(CmdID)(i)
                    Select Case tag.DataType
                        Case "UInt16", "Int16", "UInt32", "Int32"
                            Select Case tag.DataType
                                Case "UInt16"
                                    ReDim data(1)
                                    Array.Copy(ReceivedCollection(CmdID), CInt(tag.TagName - Addr) * 2 + 3, data, 0, 2)
                                    ' Reply registers are high byte first and BitConverter reads
                                    ' low byte first, so the bytes are reversed. For 32-bit types
                                    ' this makes the first register the high word.
                                    Array.Reverse(data)
                                    Value = BitConverter.ToUInt16(data, 0)
                                Case "Int16"
                                    ReDim data(1)
                                    Array.Copy(ReceivedCollection(CmdID), CInt(tag.TagName - Addr) * 2 + 3, data, 0, 2)
                                    Array.Reverse(data)
                                    Value = BitConverter.ToInt16(data, 0)
                                Case "UInt32"
                                    ReDim data(3)
                                    Array.Copy(ReceivedCollection(CmdID), CInt(tag.TagName - Addr) * 2 + 3, data, 0, 4)
                                    Array.Reverse(data)
                                    Value = BitConverter.ToUInt32(data, 0)
                                Case "Int32"
                                    ReDim data(3)
                                    Array.Copy(ReceivedCollection(CmdID), CInt(tag.TagName - Addr) * 2 + 3, data, 0, 4)
                                    Array.Reverse(data)
                                    Value = BitConverter.ToInt32(data, 0)
                            End Select
                            ' A raw 1234 with Unit 10 gives 123.4 before it is formatted with
                            ' strdecimal.
                            Value = Value / tag.Unit
                            tag.TagValue = Format(Value, tag.strdecimal)
                        Case "Bit"
                            ReDim data(1)
                            Array.Copy(ReceivedCollection(CmdID), CInt(tag.TagName - Addr) * 2 + 3, data, 0, 2)
                            ' Register replies are reversed into numeric order. Coil replies keep
                            ' their byte order, so the first byte becomes the low eight bits.
                            If CommandCollection(CmdID)(1) = 3 Or CommandCollection(CmdID)(1) = 4 Then Array.Reverse(data)
                            Value = BitConverter.ToUInt16(data, 0)
                            ' strbin holds bit 15 first, so the 1-based Mid position 16 - Length
                            ' picks bit number Length: Length 0 takes the last character, bit 0.
                            strbin = Convert.ToString(Value, 2).PadLeft(16, "0"c)
                            tag.TagValue = Mid(strbin, 16 - tag.Length, 1)
                        Case "Float", "Float Inverse"
                            ReDim data(3)
                            ' Float tags step two bytes per register past the three header bytes.
                            data(3) = ReceivedCollection(CmdID)(CInt(tag.TagName - Addr) * 2 + 3 + 2)
                            data(2) = ReceivedCollection(CmdID)(CInt(tag.TagName - Addr) * 2 + 3 + 3)
                            data(1) = ReceivedCollection(CmdID)(CInt(tag.TagName - Addr) * 2 + 3 + 0)
                            data(0) = ReceivedCollection(CmdID)(CInt(tag.TagName - Addr) * 2 + 3 + 1)
                            ' For reply bytes b0 b1 b2 b3, "Float Inverse" builds the value b0 b1
                            ' b2 b3, with the first register as the high word.
                            If tag.DataType = "Float Inverse" Then
                                data(1) = ReceivedCollection(CmdID)(CInt(tag.TagName - Addr) * 2 + 3 + 2)
                                data(0) = ReceivedCollection(CmdID)(CInt(tag.TagName - Addr) * 2 + 3 + 3)
                                data(3) = ReceivedCollection(CmdID)(CInt(tag.TagName - Addr) * 2 + 3 + 0)
                                data(2) = ReceivedCollection(CmdID)(CInt(tag.TagName - Addr) * 2 + 3 + 1)
                            Else
                                ' Plain "Float" builds b2 b3 b0 b1, so the second register is the
                                ' high word.
                                data(3) = ReceivedCollection(CmdID)(CInt(tag.TagName - Addr) * 2 + 3 + 2)
                                data(2) = ReceivedCollection(CmdID)(CInt(tag.TagName - Addr) * 2 + 3 + 3)
                                data(1) = ReceivedCollection(CmdID)(CInt(tag.TagName - Addr) * 2 + 3 + 0)
                                data(0) = ReceivedCollection(CmdID)(CInt(tag.TagName - Addr) * 2 + 3 + 1)
                            End If
                            Value = BitConverter.ToSingle(data, 0)
                            tag.TagValue = Format(Value, tag.strdecimal)
                    End Select
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try

    End Sub

End Class
