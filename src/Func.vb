' Converts between .NET values and hexadecimal text or byte arrays, where each byte is two
' uppercase hex digits and multi-byte numbers are written most significant byte first. The HexSub*
' readers take an offset and count in bytes, double both to cut the hex substring, and then parse
' it. The *ToHex and GetBytes writers produce the matching text or bytes. DateTimeToStr writes the
' date and time layouts that HexSubDate, HexSubDateYMD and HexSubTimeSpanHM/HMS read back, and
' CheckSum produces the byte that the TestCheckSum overloads verify. It also shifts years between
' Buddhist and Christian calendars, parses IP and MAC text, and applies a percent escape to a
' small character set.
Imports System.Text

Public Class Func
    ''' <summary>
    ''' Characters that EnCodeStr replaces with a percent sign and two hex digits; DeCodeStr scans
    ''' for the same set after its first percent sign.
    ''' </summary>
    Public Shared ReadOnly arrChrEnCode As Char() = {"%"c, "["c, "]"c, " "c, "="c}
    ''' <summary>
    ''' Splits on slash or space, so any time part after a space is ignored; words(0) is the day,
    ''' words(1) the month and words(2) the full year.
    ''' </summary>
    Shared Function StrDateToDate(strShortDate As String) As DateTime
        Dim inputStr As String = strShortDate
        Dim words As String() = inputStr.Split(New Char() {"/"c, " "c})
        Dim res As DateTime = New DateTime(Integer.Parse(words(2)), Integer.Parse(words(1)), Integer.Parse(words(0)))
        Return res
    End Function
    ''' <summary>
    ''' Same layout, but prefixYear is added to the year field, so a two-digit field of 10 with
    ''' prefixYear 2000 gives year 2010.
    ''' </summary>
    Shared Function StrDateToDate(strShortDate As String, prefixYear As Integer) As DateTime
        Dim inputStr As String = strShortDate
        Dim words As String() = inputStr.Split(New Char() {"/"c, " "c})
        Dim res As DateTime = New DateTime(prefixYear + Integer.Parse(words(2)), Integer.Parse(words(1)), Integer.Parse(words(0)))
        Return res
    End Function
    ''' <summary>
    ''' Only hour, minute and second are kept from the parsed text, so its date part and fractions
    ''' of a second are dropped before the time is added to MinDate.
    ''' </summary>
    Shared Function StrTimeToDate(strShortDate As String, Provider As System.IFormatProvider, MinDate As DateTime) As DateTime
        Dim tt As DateTime = DateTime.Parse(strShortDate, Provider)
        Return MinDate + New TimeSpan(tt.Hour, tt.Minute, tt.Second)
    End Function
    ''' <summary>
    ''' Prefixing "&amp;H" lets the Visual Basic conversion read the text as hexadecimal, for
    ''' example "FF" gives 255.
    ''' </summary>
    Shared Function HexToInt(ByVal strIn As String) As Integer
        Return CInt("&H" & strIn)
    End Function
    ''' <summary>
    ''' PadLeft only widens, so a value needing more digits than numOfHex keeps them all; 255 with
    ''' numOfHex 4 gives "00FF".
    ''' </summary>
    Shared Function UInt16ToHex(ByVal val As UInt16, ByVal numOfHex As Integer) As String
        Dim tmpStr As String = Convert.ToString(val, 16)
        tmpStr = tmpStr.ToUpper
        tmpStr = tmpStr.PadLeft(numOfHex, "0"c)
        Return tmpStr
    End Function
    ''' <summary>
    ''' start and length count bytes, so both are doubled to index hex digits; HexSubInt("0A1B2C",
    ''' 1, 1) cuts "1B" and returns 27.
    ''' </summary>
    Shared Function HexSubInt(ByVal strIn As String, start As Integer, length As Integer) As Integer
        Dim str As String = strIn.Substring(start * 2, length * 2)
        Return CInt("&H" & str)
    End Function
    Shared Function HexSubByte(ByVal strIn As String, start As Integer, length As Integer) As Byte
        Dim str As String = strIn.Substring(start * 2, length * 2)
        Return CByte("&H" & str)
    End Function
    ''' <summary>
    ''' Reads four bytes at byte offset start, so eight hex digits must be available; "01020304"
    ''' gives {1, 2, 3, 4}.
    ''' </summary>
    Shared Function HexToIP(ByVal strIn As String, start As Integer) As Byte()
        Dim ByteIp(0 To 3) As Byte
        Dim str As String = strIn.Substring(start * 2, 8)
        Dim j As Int32 = 0, i As Int32
        For i = 0 To 7 Step 2
            ByteIp(j) = Byte.Parse(str.Substring(i, 2), System.Globalization.NumberStyles.HexNumber)
            j += 1
        Next
        Return ByteIp
    End Function
    ''' <summary>
    ''' Only colons are removed, so the rest must be exactly twelve hex digits in pairs.
    ''' </summary>
    Shared Function MacStrToByteArray(macStr As String) As Byte()
        Dim macAddress(5) As Byte
        macStr = macStr.Replace(":", "")
        macAddress(0) = CType("&H" & macStr.Substring(0, 2), Byte)
        macAddress(1) = CType("&H" & macStr.Substring(2, 2), Byte)
        macAddress(2) = CType("&H" & macStr.Substring(4, 2), Byte)
        macAddress(3) = CType("&H" & macStr.Substring(6, 2), Byte)
        macAddress(4) = CType("&H" & macStr.Substring(8, 2), Byte)
        macAddress(5) = CType("&H" & macStr.Substring(10, 2), Byte)
        Return macAddress
    End Function
    Shared Function HexToMacAddress(ByVal strIn As String, start As Integer) As Byte()
        Return HexSubBytArr(strIn, start, 6)
    End Function
    ''' <summary>
    ''' A length of 0 yields an empty array because the loop never runs; otherwise each pair of
    ''' digits becomes one byte, in text order.
    ''' </summary>
    Shared Function HexSubBytArr(ByVal strIn As String, start As Integer, length As Integer) As Byte()
        Dim ByteIp(length - 1) As Byte
        Dim str As String = strIn.Substring(start * 2, length * 2)
        Dim j As Int32 = 0, i As Int32
        For i = 0 To length * 2 - 1 Step 2
            ByteIp(j) = Byte.Parse(str.Substring(i, 2), System.Globalization.NumberStyles.HexNumber)
            j += 1
        Next
        Return ByteIp
    End Function
    Shared Function HexSubUlng(ByVal strIn As String, start As Integer, length As Integer) As UInt64
        Dim str As String = strIn.Substring(start * 2, length * 2)
        Return CULng("&H" & str)
    End Function
    Shared Function HexSubUInt(ByVal strIn As String, start As Integer, length As Integer) As UInt32
        Dim str As String = strIn.Substring(start * 2, length * 2)
        Return CUInt("&H" & str)
    End Function
    Shared Function HexSubUShort(ByVal strIn As String, start As Integer, length As Integer) As UInt16
        Dim str As String = strIn.Substring(start * 2, length * 2)
        Return CUShort("&H" & str)
    End Function
    ''' <summary>
    ''' The parsed Integer is returned as its decimal text, so "0A" gives "10".
    ''' </summary>
    Shared Function HexSubIntStr(ByVal strIn As String, start As Integer, length As Integer) As String
        Dim str As String = strIn.Substring(start * 2, length * 2)
        Return CInt("&H" & str)
    End Function
    ''' <summary>
    ''' Negative values come out in two's complement, so -1 gives "FFFFFFFF"; the result is always
    ''' at least eight digits.
    ''' </summary>
    Shared Function IntToHex(ByVal val As Int32) As String
        Dim tmpStr As String = Convert.ToString(val, 16)
        tmpStr = tmpStr.ToUpper
        tmpStr = tmpStr.PadLeft(8, "0"c)
        Return tmpStr
    End Function
    ''' <summary>
    ''' Walks BitConverter's bytes from the last index down, which on a little-endian host prints
    ''' the most significant byte first; 258 gives "00000102".
    ''' </summary>
    Shared Function UIntToHex(ByVal val As UInt32) As String
        Dim hexValue As String = "", buffer As Byte()
        buffer = BitConverter.GetBytes(val)
        For i As Integer = buffer.GetUpperBound(0) To 0 Step -1
            hexValue &= Hex(buffer(i)).PadLeft(2, "0"c)
        Next i
        Return hexValue
    End Function
    Shared Function UShortToHex(ByVal val As UInt16) As String
        Dim tmpStr As String = Convert.ToString(val, 16)
        tmpStr = tmpStr.ToUpper
        tmpStr = tmpStr.PadLeft(4, "0"c)
        Return tmpStr
    End Function
    Shared Function BytToHex(ByVal bytVal As Byte) As String
        Dim tmpStr As String = Convert.ToString(bytVal, 16)
        tmpStr = tmpStr.ToUpper
        tmpStr = tmpStr.PadLeft(2, "0"c)
        Return tmpStr
    End Function
    ''' <summary>
    ''' Only the copied slice is reversed, never the caller's array; {&amp;H12, &amp;H34} with
    ''' reverse gives "3412" instead of "1234".
    ''' </summary>
    Shared Function BytArrToHex(ByVal bytVal As Byte(), sourceIndex As Integer, length As Integer, Optional reverse As Boolean = False) As String
        Dim SubbytVal(length - 1) As Byte
        Array.ConstrainedCopy(bytVal, sourceIndex, SubbytVal, 0, length)
        If reverse Then Array.Reverse(SubbytVal)
        Dim res As String = ""
        For Each x As Byte In SubbytVal
            res &= BytToHex(x)
        Next
        Return res
    End Function
    ''' <summary>
    ''' Reverses the two bytes before BitConverter reads them, so {&amp;H12, &amp;H34} is read
    ''' big-endian as &amp;H1234 = 4660 on a little-endian host.
    ''' </summary>
    Shared Function ToUInt16(ByVal value() As Byte, ByVal startIndex As Integer) As UInt16
        Dim tmp(1) As Byte
        Array.ConstrainedCopy(value, startIndex, tmp, 0, 2)
        Array.Reverse(tmp)
        Return BitConverter.ToUInt16(tmp, 0)
    End Function
    ''' <summary>
    ''' The text ends at the first zero byte inside the window; with no zero byte all count bytes
    ''' are decoded, and a zero at index itself returns an empty string.
    ''' </summary>
    Shared Function ToStr(bytes() As Byte, index As Integer, count As Integer) As String
        Dim nullsymb As Byte = 0
        Dim nullindex As Integer = System.Array.IndexOf(Of Byte)(bytes, nullsymb, index, count)
        If (nullindex = (-1)) Then
            Return System.Text.Encoding.ASCII.GetString(bytes, index, count)
        Else
            Dim length As Integer = (nullindex - index)
            If (length = 0) Then
                Return ""
            Else
                Return Encoding.ASCII.GetString(bytes, index, length)
            End If
        End If
    End Function
    ''' <summary>
    ''' Returns Nothing unless there are exactly four dot-separated parts, each parsing as an
    ''' integer from 0 to 255.
    ''' </summary>
    Shared Function GetBytesIP(IP As String) As Byte()
        Dim nums As String() = IP.Split(New Char() {"."c})
        If (nums.Length <> 4) Then Return Nothing

        Dim res(nums.Length - 1) As Byte
        Dim i As Integer = 0
        For Each s As String In nums
            Dim num As Integer
            If Integer.TryParse(s, num) Then
                If (num >= 0 And num <= 255) Then
                    res(i) = CByte(num)
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
            i += 1
        Next
        Return res
    End Function
    ''' <summary>
    ''' The buffer has exactly numOfStr bytes, so a shorter string leaves trailing zero bytes, and
    ''' ASCII encoding throws ArgumentException when the string needs more room than that.
    ''' </summary>
    Shared Function GetBytes(strIn As String, numOfStr As Integer) As Byte()
        Dim buff(numOfStr - 1) As Byte
        ASCIIEncoding.ASCII.GetBytes(strIn, 0, strIn.Length, buff, 0)
        Return buff
    End Function
#Region "GetBytes"
    ''' <summary>
    ''' Boolean and Char are returned in BitConverter's order; the numeric overloads below reverse
    ''' it to put the most significant byte first.
    ''' </summary>
    Shared Function GetBytes(value As Boolean) As Byte()
        Return BitConverter.GetBytes(value)
    End Function
    Shared Function GetBytes(value As Char) As Byte()
        Return BitConverter.GetBytes(value)
    End Function
    ''' <summary>
    ''' Reversing BitConverter's little-endian bytes gives big-endian order, which ToUInt16,
    ''' ToUInt32 and ToUInt64 read back.
    ''' </summary>
    Shared Function GetBytes(value As Int16) As Byte()
        Dim buffer As Byte() = BitConverter.GetBytes(value)
        Array.Reverse(buffer)
        Return buffer
    End Function
    Shared Function GetBytes(value As Int32) As Byte()
        Dim buffer As Byte() = BitConverter.GetBytes(value)
        Array.Reverse(buffer)
        Return buffer
    End Function
    Shared Function GetBytes(value As Int64) As Byte()
        Dim buffer As Byte() = BitConverter.GetBytes(value)
        Array.Reverse(buffer)
        Return buffer
    End Function
    Shared Function GetBytes(value As UInt16) As Byte()
        Dim buffer As Byte() = BitConverter.GetBytes(value)
        Array.Reverse(buffer)
        Return buffer
    End Function
    Shared Function GetBytes(value As UInt32) As Byte()
        Dim buffer As Byte() = BitConverter.GetBytes(value)
        Array.Reverse(buffer)
        Return buffer
    End Function
    Shared Function GetBytes(value As UInt64) As Byte()
        Dim buffer As Byte() = BitConverter.GetBytes(value)
        Array.Reverse(buffer)
        Return buffer
    End Function
    Shared Function GetBytes(value As Single) As Byte()
        Dim buffer As Byte() = BitConverter.GetBytes(value)
        Array.Reverse(buffer)
        Return buffer
    End Function
    Shared Function GetBytes(value As Double) As Byte()
        Dim buffer As Byte() = BitConverter.GetBytes(value)
        Array.Reverse(buffer)
        Return buffer
    End Function

#End Region
    ''' <summary>
    ''' Big-endian reader of four bytes; {0, 0, 1, 2} gives 258.
    ''' </summary>
    Shared Function ToUInt32(ByVal value() As Byte, ByVal startIndex As Integer) As UInt32
        Dim tmp(3) As Byte
        Array.ConstrainedCopy(value, startIndex, tmp, 0, 4)
        Array.Reverse(tmp)
        Return BitConverter.ToUInt32(tmp, 0)
    End Function
    ''' <summary>
    ''' Big-endian reader of eight bytes, the inverse of GetBytes(UInt64) on a little-endian host.
    ''' </summary>
    Shared Function ToUInt64(ByVal value() As Byte, ByVal startIndex As Integer) As UInt64
        Dim tmp(7) As Byte
        Array.ConstrainedCopy(value, startIndex, tmp, 0, 8)
        Array.Reverse(tmp)
        Return BitConverter.ToUInt64(tmp, 0)
    End Function
    Shared Function BolToHex(ByVal bolVal As Boolean) As String
        If bolVal = False Then
            Return "00"
        Else
            Return "01"
        End If
    End Function
    Shared Function BytToHex(ByVal bytVal As Byte, ByVal numOfHex As Integer) As String
        Dim tmpStr As String
        tmpStr = Convert.ToString(bytVal, 16)
        tmpStr = tmpStr.ToUpper
        tmpStr = tmpStr.PadLeft(numOfHex, "0"c)
        Return tmpStr
    End Function
    ''' <summary>
    ''' Each pair of hex digits becomes one character code, and a "00" pair ends the text, so
    ''' "414200" gives "AB". An odd digit count makes Substring throw on the last pair.
    ''' </summary>
    Shared Function HexToStr(ByVal strIn As String) As String
        Dim tmpVal As UInt16
        Dim StartPos As Integer
        Dim EndPos As Integer
        Dim strOut As String
        strOut = ""
        EndPos = strIn.Length
        For StartPos = 0 To EndPos - 1 Step 2
            tmpVal = Convert.ToUInt16(strIn.Substring(StartPos, 2), 16)
            If tmpVal = 0 Then Exit For
            strOut &= Char.ConvertFromUtf32(tmpVal)
        Next
        Return strOut
    End Function
    ''' <summary>
    ''' Like HexToStr but on a byte-offset slice, stopping at the first zero byte inside it.
    ''' </summary>
    Shared Function HexSubStr(ByVal strIn As String, start As Integer, length As Integer) As String
        Dim StartPos As Integer
        Dim EndPos As Integer
        Dim tmpVal As UInt32
        Dim strOut As String
        strOut = ""
        strIn = strIn.Substring(start * 2, length * 2)
        EndPos = strIn.Length
        For StartPos = 0 To EndPos - 1 Step 2
            tmpVal = Val("&H" & strIn.Substring(StartPos, 2))
            If tmpVal = 0 Then Exit For
            strOut &= Chr(tmpVal)
        Next
        Return strOut
    End Function
    ''' <summary>
    ''' Encodes at most numOfStr characters, then pads with "0" to exactly numOfStr * 2 digits;
    ''' ("AB", 4) gives "41420000", which HexSubStr reads back as "AB".
    ''' </summary>
    Friend Shared Function StrToHex(ByVal strIn As String, ByVal numOfStr As Integer) As String
        Dim StartPos As Integer, EndPos As Integer
        Dim strOut As String = ""
        EndPos = strIn.Length
        If EndPos > numOfStr Then
            EndPos = numOfStr
        End If
        For StartPos = 0 To EndPos - 1
            strOut &= BytToHex(Asc(strIn.Substring(StartPos, 1)))
        Next
        strOut = strOut.PadRight(numOfStr * 2, "0"c)
        Return strOut
    End Function
    ''' <summary>
    ''' Cuts by byte offsets into the hex text, for example Split("0A1B2C", 1, 2) gives "1B2C".
    ''' </summary>
    Shared Function Split(ByVal hexValue As String, ByVal Start As Integer, ByVal Length As Integer) As String
        Return hexValue.Substring(Start * 2, Length * 2)
    End Function
    Shared Function HexSubSng(ByVal hexValue As String, ByVal Start As Integer, ByVal Length As Integer) As Single
        Return HexToSng(Split(hexValue, Start, Length))
    End Function

    ''' <summary>
    ''' Expects three bytes in the order hour, minute, second, as DateTimeToStr writes them in Time
    ''' mode with "HMS"; "0A1E05" gives 10:30:05. A Length above 3 overruns the buffer.
    ''' </summary>
    Shared Function HexSubTimeSpanHMS(ByVal hexValue As String, ByVal Start As Integer, ByVal Length As Integer) As TimeSpan
        Dim str As String = hexValue.Substring(Start * 2, Length * 2)
        Dim bytes As Byte() = New Byte(2) {}
        Dim i As Integer, j As Integer
        i = 0 : j = 0
        For i = 0 To str.Length - 1 Step 2
            bytes(j) = Byte.Parse(str(i) & str(i + 1), System.Globalization.NumberStyles.HexNumber)
            j += 1
        Next
        Return New TimeSpan(bytes(0), bytes(1), bytes(2))
    End Function
    ''' <summary>
    ''' Adds the decoded time of day to minDate, so minDate should carry the date with a zero time.
    ''' </summary>
    Shared Function HexSubTimeSpanHMSToDate(ByVal hexValue As String, ByVal Start As Integer, ByVal Length As Integer, minDate As DateTime) As DateTime
        Return minDate + HexSubTimeSpanHMS(hexValue, Start, Length)
    End Function
    ''' <summary>
    ''' Two bytes, hour then minute, with seconds fixed at zero; this matches DateTimeToStr in Time
    ''' mode without "HMS".
    ''' </summary>
    Shared Function HexSubTimeSpanHM(ByVal hexValue As String, ByVal Start As Integer, ByVal Length As Integer) As TimeSpan
        Dim str As String = hexValue.Substring(Start * 2, Length * 2)
        Dim bytes As Byte() = New Byte(1) {}
        Dim i As Integer, j As Integer
        i = 0 : j = 0
        For i = 0 To str.Length - 1 Step 2
            bytes(j) = Byte.Parse(str(i) & str(i + 1), System.Globalization.NumberStyles.HexNumber)
            j += 1
        Next
        Return New TimeSpan(bytes(0), bytes(1), 0)
    End Function
    Shared Function HexSubTimeSpanHMToDate(ByVal hexValue As String, ByVal Start As Integer, ByVal Length As Integer, minDate As DateTime) As DateTime
        Return minDate + HexSubTimeSpanHM(hexValue, Start, Length)
    End Function
    ''' <summary>
    ''' รูปแบบ= SSMMHHDDNNYYYY TickCount
    ''' NN=mDay Of WeeK
    ''' </summary>
    Shared Function HexSubDate(ByVal hexValue As String, ByVal Start As Integer, ByVal Length As Integer) As DateTime
        ' Expects the eleven-byte layout from DateTimeToStr in DateTime mode: second, minute,
        ' hour, day, day of week, then day of year, month and year as big-endian pairs.
        Dim str As String = hexValue.Substring(Start * 2, Length * 2)
        Dim bytes As Byte() = New Byte(10) {}
        Dim i As Integer, j As Integer
        i = 0 : j = 0
        For i = 0 To str.Length - 1 Step 2
            bytes(j) = Byte.Parse(str(i) & str(i + 1), System.Globalization.NumberStyles.HexNumber)
            j += 1
        Next
        ' The month pair at bytes 7-8 and the year pair at bytes 9-10 are reversed so that
        ' BitConverter reads them as little-endian, for example month bytes 00 0C read as 12. Day
        ' of week and day of year are never used.
        Array.Reverse(bytes, 7, 2)
        Array.Reverse(bytes, 9, 2)
        Return New DateTime(BitConverter.ToUInt16(bytes, 9), BitConverter.ToUInt16(bytes, 7), bytes(3), bytes(2), bytes(1), bytes(0))
    End Function
    ''' <summary>
    ''' Three bytes in the order day, month, years after 2000, which is the order DateTimeToStr
    ''' writes in Date_ mode; a year byte of 10 adds 10 to 2000.
    ''' </summary>
    Shared Function HexSubDateYMD(ByVal hexValue As String, ByVal Start As Integer, ByVal Length As Integer) As DateTime
        Dim str As String = hexValue.Substring(Start * 2, Length * 2)
        Dim bytes As Byte() = New Byte(2) {}
        Dim i As Integer, j As Integer
        i = 0 : j = 0
        For i = 0 To str.Length - 1 Step 2
            bytes(j) = Byte.Parse(str(i) & str(i + 1), System.Globalization.NumberStyles.HexNumber)
            j += 1
        Next
        Return New DateTime(bytes(2) + 2000, bytes(1), bytes(0))
    End Function
    ''' <summary>
    ''' System stands for whatever CalendaPC reports for the current culture.
    ''' </summary>
    Enum enmCalenda As Byte
        System
        Buddhist
        Christian
    End Enum
    ''' <summary>
    ''' Only a ThaiBuddhistCalendar gives Buddhist; Gregorian and every other calendar give
    ''' Christian, so System is never returned.
    ''' </summary>
    Shared Function CalendaPC() As enmCalenda
        If TypeOf (System.Globalization.DateTimeFormatInfo.CurrentInfo.Calendar) Is System.Globalization.GregorianCalendar Then
            Return enmCalenda.Christian
        ElseIf TypeOf (System.Globalization.DateTimeFormatInfo.CurrentInfo.Calendar) Is System.Globalization.ThaiBuddhistCalendar Then
            Return enmCalenda.Buddhist
        Else
            Return enmCalenda.Christian
        End If
    End Function
    ''' <summary>
    ''' System on either side is first resolved through CalendaPC. Years move by 543 only when the
    ''' input and output calendars differ, so Christian in and Buddhist out turns year 2000 into
    ''' 2543, and equal calendars return the input unchanged.
    ''' </summary>
    Shared Function ConvertCalenda(dtmInput As DateTime, Optional CalendaIn As enmCalenda = enmCalenda.Christian, Optional CalendaOut As enmCalenda = enmCalenda.System) As DateTime
        If CalendaOut = enmCalenda.System Then CalendaOut = CalendaPC()
        If CalendaIn = enmCalenda.System Then CalendaIn = CalendaPC()
        Select Case CalendaOut
            Case enmCalenda.Christian
                If CalendaIn = enmCalenda.Buddhist Then dtmInput = DateAdd(Microsoft.VisualBasic.DateInterval.Year, -543, dtmInput)
            Case enmCalenda.Buddhist
                If CalendaIn = enmCalenda.Christian Then dtmInput = DateAdd(Microsoft.VisualBasic.DateInterval.Year, 543, dtmInput)
        End Select
        Return dtmInput
    End Function
    ''' <summary>
    ''' Up to eight hex digits fill the buffer in text order and are reversed so that the first pair
    ''' becomes the most significant byte; "3F800000" gives 1.0. Any parse or index failure is
    ''' rethrown as FormatException.
    ''' </summary>
    Shared Function HexToSng(ByVal hexValue As String) As Single
        Dim Buff() As Byte, i As Integer, j As Integer
        Try
            Buff = New Byte(3) {}
            i = 0 : j = 0
            For i = 0 To hexValue.Length - 1 Step 2
                Buff(j) = Byte.Parse(hexValue(i) & hexValue(i + 1), System.Globalization.NumberStyles.HexNumber)
                j += 1
            Next
            Array.Reverse(Buff)
            Return BitConverter.ToSingle(Buff, 0)
        Catch ex As Exception
            Throw New FormatException("The supplied hex value is either empty or in an incorrect format. Use the following format: 00000000", ex)
        End Try
    End Function
    ''' <summary>
    ''' Inverse of HexToSng: bytes are emitted from last to first, so 1.0 gives "3F800000" on a
    ''' little-endian host.
    ''' </summary>
    Shared Function SngToHex(ByVal SngValue As Single) As String
        Dim hexValue As String = "", buffer As Byte()
        buffer = BitConverter.GetBytes(SngValue)
        For i As Integer = buffer.GetUpperBound(0) To 0 Step -1
            hexValue &= Hex(buffer(i)).PadLeft(2, "0"c)
        Next i
        Return hexValue
    End Function

    ''' <summary>
    ''' Convert.ToSingle parses with the current culture, so the decimal separator follows the
    ''' machine's settings.
    ''' </summary>
    Shared Function StrSngToHex(ByVal strSng As String) As String
        Dim sngValue As Single = Convert.ToSingle(strSng)
        Dim hexValue As String = SngToHex(sngValue)
        Return hexValue
    End Function


    ''' <summary>
    ''' An odd digit count gets a leading zero so that the text splits into whole bytes, and the
    ''' loop below then sums every byte.
    ''' </summary>
    Shared Function CheckSum(ByVal strInput As String) As String
        Dim i As Integer
        Dim Temp As Integer = 0
        Dim chTmp As Integer
        Dim intTmp As Integer
        Dim strTmp As String
        If strInput.Length Mod 2 = 1 Then strInput = "0" & strInput
        'Calculate the number of Characters
        intTmp = CInt(strInput.Length / 2)
        For i = 1 To intTmp
            'Get a 2 Chars for Calculating
            chTmp = Convert.ToInt32(strInput.Substring((i - 1) * 2, 2), 16)
            Temp = chTmp + Temp
        Next
        ' The two's complement of the sum is written in binary, and its last eight bits keep only
        ' the low byte; for "0102" the sum 3 becomes -3, whose low byte is FD, so data plus
        ' checksum totals &H100.
        chTmp = (Not Temp) + 1
        strTmp = Convert.ToString(chTmp, 2).PadLeft(8, "0"c)
        chTmp = Convert.ToByte(strTmp.Substring(strTmp.Length - 8), 2)
        Return Convert.ToString(Hex(chTmp)).PadLeft(2, "0"c)
    End Function
    ''' <summary>
    ''' Selects which DateTimeToStr layout to write; the trailing underscore on Date_ keeps the name
    ''' apart from the Date keyword.
    ''' </summary>
    Enum enmFormatDateTime As Byte
        DateTime
        Date_
        Time
    End Enum
    ''' <summary>
    ''' DateTime writes 11 bytes for HexSubDate; Time writes hour and minute, plus seconds only when
    ''' TmMode is "HMS"; Date_ writes day, month and years after 2000. Each single-byte field must
    ''' fit in one byte, so Date_ expects years from 2000 to 2255.
    ''' </summary>
    Shared Function DateTimeToStr(dtmInput As DateTime, FormatDateTime As enmFormatDateTime, Optional TmMode As String = "HMS") As String
        Dim res As String = ""
        Select Case FormatDateTime
            Case enmFormatDateTime.DateTime
                res = BytToHex(dtmInput.Second)
                res &= BytToHex(dtmInput.Minute)
                res &= BytToHex(dtmInput.Hour)
                res &= BytToHex(dtmInput.Day)
                res &= BytToHex(dtmInput.DayOfWeek)
                res &= UShortToHex(dtmInput.DayOfYear)
                res &= UShortToHex(dtmInput.Month)
                res &= UShortToHex(dtmInput.Year)
            Case enmFormatDateTime.Time
                res = BytToHex(dtmInput.TimeOfDay.Hours)
                res &= BytToHex(dtmInput.TimeOfDay.Minutes)
                If TmMode = "HMS" Then
                    res &= BytToHex(dtmInput.TimeOfDay.Seconds)
                End If
            Case enmFormatDateTime.Date_
                res = BytToHex(dtmInput.Day)
                res &= BytToHex(dtmInput.Month)
                res &= BytToHex(dtmInput.Year - 2000)
        End Select
        Return res
    End Function

    ''' <summary>
    ''' The text should already end with the CheckSum byte. Every byte is summed, and the result
    ''' passes when it is zero or its hex form ends in "00"; "0102FD" sums to &amp;H100 and passes.
    ''' </summary>
    Shared Function TestCheckSum(ByVal strInput As String) As Boolean
        Dim i As Integer = 0
        Dim intTmp As Integer
        Dim strTmp As String
        Dim result As Object = 0
        If strInput.Length Mod 2 = 1 Then strInput = "0" & strInput
        intTmp = CInt(strInput.Length / 2)
        Dim c As Integer
        For i = 1 To intTmp
            c = Convert.ToInt32(strInput.Substring((i - 1) * 2, 2), 16)
            result += c
        Next
        If result = 0 Then Return True
        strTmp = Convert.ToString(result, 16)
        If strTmp.EndsWith("00") Then Return True
        Return False
    End Function
    ''' <summary>
    ''' Sums Size bytes starting at Offset plus chkSum and applies the same low-byte-zero test as
    ''' the string overload.
    ''' </summary>
    Shared Function TestCheckSum(ByVal chkSum As Byte, ByVal arrBytData() As Byte, ByVal Offset As UInt16, ByVal Size As UInt16) As Boolean
        Dim res As Integer = 0
        Dim byt As Byte = 0
        For i As UInt16 = Offset To Size + Offset - 1
            byt = arrBytData(i)
            res += byt
        Next
        res += chkSum
        If res = 0 Then Return True
        Dim strRes As String = Convert.ToString(res, 16).PadRight(2, "0"c)
        If strRes.EndsWith("00") Then Return True
        Return False
    End Function
    ''' <summary>
    ''' Each escaped character becomes "%" followed by two hex digits, so "a b" becomes "a%20b". The
    ''' search resumes three places later to step over the inserted escape, whose own "%" would
    ''' otherwise be escaped again.
    ''' </summary>
    Shared Function EnCodeStr(ByVal strIn As String) As String
        Dim intIndex As Integer = 0
        intIndex = strIn.IndexOfAny(arrChrEnCode, intIndex)
        If intIndex = -1 Then Return strIn
        ReplaceEnCode(strIn, intIndex)

        While intIndex <> -1
            intIndex = strIn.IndexOfAny(arrChrEnCode, intIndex + 3)
            If intIndex <> -1 Then ReplaceEnCode(strIn, intIndex)
        End While
        Return strIn
    End Function
    ''' <summary>
    ''' Replaces the character at index in the caller's string through ByRef, growing the string by
    ''' two characters.
    ''' </summary>
    Private Shared Sub ReplaceEnCode(ByRef strIn As String, ByVal index As Integer)
        Dim ch As Char = strIn(index)
        Dim strOut As String = "%" & Hex(Asc(ch)).PadLeft(2, "0"c)
        strIn = strIn.Remove(index, 1)
        strIn = strIn.Insert(index, strOut)
    End Sub
    ''' <summary>
    ''' Decoding begins at the first "%". Each later search starts one past the character just
    ''' decoded, so a decoded "%" is not decoded again; "50%25" gives "50%".
    ''' </summary>
    Shared Function DeCodeStr(ByVal strIn As String) As String
        Dim intIndex As Integer = 0
        intIndex = strIn.IndexOf("%"c)
        If intIndex = -1 Then Return strIn
        ReplaceDeCode(strIn, intIndex)

        While intIndex <> -1
            intIndex = strIn.IndexOfAny(arrChrEnCode, intIndex + 1)
            If intIndex <> -1 Then ReplaceDeCode(strIn, intIndex)
        End While
        Return strIn
    End Function
    ''' <summary>
    ''' Reads the two characters after index as a hex code and collapses the three-character escape
    ''' into that one character; fewer than two following characters or non-hex digits throw.
    ''' </summary>
    Private Shared Sub ReplaceDeCode(ByRef strIn As String, ByVal index As Integer)
        Dim ch As Char = Nothing
        Dim intA As Integer = Int32.Parse(strIn.Substring(index + 1, 2), System.Globalization.NumberStyles.HexNumber)
        ch = Chr(intA)
        strIn = strIn.Remove(index, 3)
        strIn = strIn.Insert(index, ch)
    End Sub
End Class
