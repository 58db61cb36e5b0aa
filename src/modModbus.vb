''' <summary>
''' Computes and checks the Modbus RTU CRC-16, which starts at 0xFFFF and uses the reflected
''' polynomial 0xA001. The module also holds four shared collections and four shared 10000-byte
''' buffers. CRC16 appends the checksum to a frame low byte first. ChkCRC16 recomputes the checksum
''' over all but the last two bytes and compares it with those bytes.
''' </summary>
Module modModbus
    Public ModbusType0 As New Collection
    Public ModbusType1 As New Collection
    Public ModbusType4 As New Collection
    Public ModbusType3 As New Collection
    ''' <summary>
    ''' Upper bound 9999 gives 10000 entries, indexed 0 to 9999.
    ''' </summary>
    Public ModbusBytes0(9999) As Byte
    Public ModbusBytes1(9999) As Byte
    Public ModbusBytes4(9999) As Byte
    Public ModbusBytes3(9999) As Byte
    Public Sub CRC16(ByRef Data() As Byte)
        Dim CRCVal As Long = &HFFFF
        Dim counter As Integer
        ' Remainder only counts the eight bit shifts done for each byte.
        Dim Remainder%
        Dim ResultBytes() As Byte
        Try
            For counter = 0 To Data.Length - 1
                CRCVal = CRCVal Xor CLng(Data(counter))

                For Remainder = 8 To 1 Step -1
                    ' An odd value means the bit being shifted out is 1, so the polynomial is
                    ' XORed in after the shift.
                    If CRCVal Mod 2 <> 0 Then
                        CRCVal = CRCVal >> 1
                        CRCVal = CRCVal Xor &HA001
                    Else
                        'Else do not xor, and simply shift right one bit
                        CRCVal = CRCVal >> 1
                    End If
                    'Next Remainder bit
                Next Remainder
            Next
            ' BitConverter gives the Long's bytes low-order first on little-endian platforms, so
            ' bytes 0 and 1 are the low and high halves of the 16-bit CRC.
            ResultBytes = System.BitConverter.GetBytes(CRCVal)
            ' ByRef lets the caller's array be replaced by the larger copy. For example, a 6-byte
            ' request becomes 8 bytes, with the CRC low byte at index 6 and the high byte at index
            ' 7.
            ReDim Preserve Data(Data.Length + 1)
            Data(Data.Length - 2) = ResultBytes(0)
            Data(Data.Length - 1) = ResultBytes(1)

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Returns False, the default value, on a mismatch or on an exception, such as Data being
    ''' Nothing or shorter than two bytes.
    ''' </summary>
    Public Function ChkCRC16(ByRef Data() As Byte) As Boolean
        Dim CRCVal As Long = &HFFFF
        Dim counter As Integer
        Dim Remainder%
        Dim ResultBytes() As Byte
        Try
            For counter = 0 To Data.Length - 3
                CRCVal = CRCVal Xor CLng(Data(counter))

                For Remainder = 8 To 1 Step -1
                    If CRCVal Mod 2 <> 0 Then
                        CRCVal = CRCVal >> 1
                        CRCVal = CRCVal Xor &HA001
                    Else
                        'Else do not xor, and simply shift right one bit
                        CRCVal = CRCVal >> 1
                    End If
                    'Next Remainder bit
                Next Remainder
            Next
            ResultBytes = System.BitConverter.GetBytes(CRCVal)
            If Data(Data.Length - 2) = ResultBytes(0) AndAlso Data(Data.Length - 1) = ResultBytes(1) Then
                Return True
            End If
        Catch ex As Exception

        End Try
    End Function
End Module
