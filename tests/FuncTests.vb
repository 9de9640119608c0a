''' <summary>
''' Func's public conversions: byte order, text, addresses, hex, checksums, escapes, dates.
''' </summary>
Public Class FuncTests
    <Fact>
    Public Sub NumbersAreWrittenAndReadHighByteFirst()
        ' 258 is hexadecimal 0102, so the high byte 1 comes first; the four-byte form pads with
        ' leading zeros.
        Assert.Equal(New Byte() {1, 2}, GetBytes(CUShort(258)))
        Assert.Equal(New Byte() {0, 0, 1, 2}, GetBytes(CUInt(258)))
        ' Reads from offset 1, so the leading 9 is skipped.
        Assert.Equal(258US, ToUInt16(New Byte() {9, 1, 2}, 1))
        Assert.Equal(258UI, ToUInt32(New Byte() {0, 0, 1, 2}, 0))
        ' Text is padded with zero bytes up to the requested width.
        Assert.Equal(New Byte() {65, 66, 0, 0}, GetBytes("AB", 4))
    End Sub

    <Fact>
    Public Sub ToStrEndsAtTheFirstZeroByte()
        Assert.Equal("AB", ToStr(New Byte() {65, 66, 0, 67}, 0, 4))
        ' A zero in the first byte gives an empty string even when text follows it.
        Assert.Equal("", ToStr(New Byte() {0, 65}, 0, 2))
        Assert.Equal("BC", ToStr(New Byte() {65, 66, 67}, 1, 2))
    End Sub

    <Fact>
    Public Sub GetBytesIPRefusesWhatIsNotFourOctets()
        Assert.Equal(New Byte() {10, 1, 2, 3}, GetBytesIP("10.1.2.3"))
        ' Three parts, five parts, a non-digit and an octet over 255 each give Nothing.
        For Each bad As String In {"10.1.2", "10.1.2.3.4", "10.1.x.3", "10.1.2.256"}
            Assert.Null(GetBytesIP(bad))
        Next
    End Sub

    <Fact>
    Public Sub MacTextAndHexConvert()
        Assert.Equal(New Byte() {0, 14, 198, 0, 0, 3}, MacStrToByteArray("00:0E:C6:00:00:03"))
        Assert.Equal("0E", BytToHex(14))
        Assert.Equal("000E", BytToHex(14, 4))
        Assert.Equal(14, HexToInt("0E"))
    End Sub

    <Fact>
    Public Sub HexToStrDecodesTheTextAloneUpToA00()
        Assert.Equal("AB", HexToStr("4142"))
        Assert.Equal("AB", HexToStr("41420043"))
        Assert.Equal(HexSubStr("4142", 0, 2), HexToStr("4142"))
    End Sub

    <Fact>
    Public Sub CheckSumMakesTheByteSumEndIn00()
        ' 01 + 02 + FD = 100 in hexadecimal, so the low byte of the sum is 00.
        Assert.Equal("FD", CheckSum("0102"))
        Assert.True(TestCheckSum("0102" & CheckSum("0102")))
        ' 01 + 02 + FE = 101, which leaves 01, so the check fails.
        Assert.False(TestCheckSum("0102FE"))
        ' This overload adds the given sum byte to two bytes from offset 1, skipping the 9.
        Assert.True(TestCheckSum(&HFD, New Byte() {9, 1, 2}, 1, 2))
        Assert.False(TestCheckSum(&HFE, New Byte() {9, 1, 2}, 1, 2))
    End Sub

    <Fact>
    Public Sub EnCodeStrEscapesWhatDeCodeStrRestores()
        Dim text As String = "a b%41[x]=1"
        ' Space, percent, brackets and equals become %XX in upper-case hex, while letters and
        ' digits stay as they are.
        Assert.Equal("a%20b%2541%5Bx%5D%3D1", EnCodeStr(text))
        Assert.Equal(text, DeCodeStr(EnCodeStr(text)))
        Assert.Equal("plain", EnCodeStr("plain"))
    End Sub

    <Fact>
    Public Sub DatesAndTimesPackAndUnpackAndCalendarsConvert()
        Dim moment As New DateTime(2024, 3, 5, 12, 30, 5)
        Assert.Equal(moment, HexSubDate(DateTimeToStr(moment, enmFormatDateTime.DateTime), 0, 11))
        Assert.Equal(New TimeSpan(12, 30, 5), HexSubTimeSpanHMS(DateTimeToStr(moment, enmFormatDateTime.Time), 0, 3))
        Assert.Equal(New TimeSpan(12, 30, 0), HexSubTimeSpanHM(DateTimeToStr(moment, enmFormatDateTime.Time, "HM"), 0, 2))
        Assert.Equal(moment.Date, HexSubDateYMD(DateTimeToStr(moment, enmFormatDateTime.Date_), 0, 3))
        ' The Buddhist year runs 543 ahead: 2567 − 543 = 2024.
        Assert.Equal(2024, ConvertCalenda(New DateTime(2567, 3, 5), enmCalenda.Buddhist, enmCalenda.Christian).Year)
        Assert.Equal(2567, ConvertCalenda(moment, enmCalenda.Christian, enmCalenda.Buddhist).Year)
    End Sub
End Class
