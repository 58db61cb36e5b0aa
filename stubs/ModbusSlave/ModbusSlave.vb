' Stands in for the Modbus RTU slave device that DataLog's ComRTU driver (clsComRTU) polls over
' its serial line. Usage: mono ModbusSlave.exe <serial device> <register file>
' The register file holds lines "address=value" (decimal, 16-bit; an absent address reads 0) and
' is read again for every request, so a value can be changed while the program runs.
' Answers functions 01/02 (bit n = register n nonzero) and 03/04 (registers) for any slave
' address; a quantity beyond the Modbus limits gets exception 03, and a frame with a wrong CRC
' gets no answer.
Imports System.IO
Imports System.IO.Ports

Module ModbusSlave
    Dim RegFile As String

    Sub Main(ByVal Args() As String)
        RegFile = Args(1)
        Dim Line As New SerialPort(Args(0), 9600, Parity.None, 8, StopBits.One)
        Line.Open()
        Dim Frame As New List(Of Byte)
        Dim LastByte As Date = Now
        Do
            If Line.BytesToRead > 0 Then
                Dim Buf(Line.BytesToRead - 1) As Byte
                Dim n As Integer = Line.Read(Buf, 0, Buf.Length)
                For i As Integer = 0 To n - 1
                    Frame.Add(Buf(i))
                Next
                LastByte = Now
            ElseIf Frame.Count > 0 AndAlso (Now - LastByte).TotalMilliseconds > 20 Then
                ' A silence ends the frame.
                Dim Reply() As Byte = Answer(Frame.ToArray)
                If Reply IsNot Nothing Then Line.Write(Reply, 0, Reply.Length)
                Frame.Clear()
            Else
                Threading.Thread.Sleep(2)
            End If
        Loop
    End Sub

    Function Answer(ByVal Req() As Byte) As Byte()
        If Req.Length <> 8 OrElse Crc(Req, 6) <> Req(6) + Req(7) * 256 Then Return Nothing
        Dim Addr As Integer = Req(2) * 256 + Req(3)
        Dim Count As Integer = Req(4) * 256 + Req(5)
        Dim Regs As Dictionary(Of Integer, Integer) = ReadRegisters()
        Dim Body As New List(Of Byte) From {Req(0), Req(1)}
        Select Case Req(1)
            Case 1, 2
                If Count < 1 OrElse Count > 2000 Then Return Exception(Req)
                Dim Bytes((Count + 7) \ 8 - 1) As Byte
                For i As Integer = 0 To Count - 1
                    If Reg(Regs, Addr + i) <> 0 Then Bytes(i \ 8) = Bytes(i \ 8) Or CByte(1 << (i Mod 8))
                Next
                Body.Add(CByte(Bytes.Length))
                Body.AddRange(Bytes)
            Case 3, 4
                If Count < 1 OrElse Count > 125 Then Return Exception(Req)
                Body.Add(CByte(Count * 2))
                For i As Integer = 0 To Count - 1
                    Dim v As Integer = Reg(Regs, Addr + i)
                    Body.Add(CByte(v >> 8))
                    Body.Add(CByte(v And &HFF))
                Next
            Case Else
                Return Nothing
        End Select
        Return WithCrc(Body)
    End Function

    ' A quantity beyond the Modbus limits gets exception 03 (illegal data value).
    Function Exception(ByVal Req() As Byte) As Byte()
        Return WithCrc(New List(Of Byte) From {Req(0), CByte(Req(1) Or &H80), 3})
    End Function

    Function WithCrc(ByVal Body As List(Of Byte)) As Byte()
        Dim c As Integer = Crc(Body.ToArray, Body.Count)
        Body.Add(CByte(c And &HFF))
        Body.Add(CByte(c >> 8))
        Return Body.ToArray
    End Function

    Function Reg(ByVal Regs As Dictionary(Of Integer, Integer), ByVal Addr As Integer) As Integer
        Dim v As Integer
        If Regs.TryGetValue(Addr, v) Then Return v And &HFFFF
        Return 0
    End Function

    Function ReadRegisters() As Dictionary(Of Integer, Integer)
        Dim Regs As New Dictionary(Of Integer, Integer)
        If Not File.Exists(RegFile) Then Return Regs
        For Each L As String In File.ReadAllLines(RegFile)
            Dim P() As String = L.Split("="c)
            Dim a, v As Integer
            If P.Length = 2 AndAlso Integer.TryParse(P(0).Trim, a) AndAlso Integer.TryParse(P(1).Trim, v) Then Regs(a) = v
        Next
        Return Regs
    End Function

    ' Modbus CRC16: start FFFF, reflected polynomial A001.
    Function Crc(ByVal Data() As Byte, ByVal Length As Integer) As Integer
        Dim c As Integer = &HFFFF
        For i As Integer = 0 To Length - 1
            c = c Xor Data(i)
            For b As Integer = 1 To 8
                If (c And 1) <> 0 Then c = (c >> 1) Xor &HA001 Else c = c >> 1
            Next
        Next
        Return c
    End Function
End Module
