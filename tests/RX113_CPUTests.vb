Public Class RX113_CPUTests
    <Fact>
    Public Sub DataRecordsWriteAtTheirLow20Bits()
        Dim cpu As New RX113_CPU
        Assert.Equal(&HFF, cpu.ReadMemory(&H1234))
        Assert.Equal(0, cpu.SetMotData(SRecord(1, &H1234, {1, 2})))
        Assert.Equal(0, cpu.SetMotData(SRecord(2, &HE0010, {3})))
        ' The S3 address FFFDFFC0 keeps its low 20 bits and lands at DFFC0.
        Assert.Equal(0, cpu.SetMotData(SRecord(3, &HFFFDFFC0L, {4})))
        Assert.Equal(0, cpu.SetMotData(SRecord(9, &H1234, {})))
        Assert.Equal(New Byte() {1, 2, 3, 4, &HFF}, {cpu.ReadMemory(&H1234), cpu.ReadMemory(&H1235), cpu.ReadMemory(&HE0010), cpu.ReadMemory(&HDFFC0), cpu.ReadMemory(&HDFFC1)})
    End Sub

    <Fact>
    Public Sub BadLinesAndFilesAreRefused()
        Dim cpu As New RX113_CPU
        Dim good As String = SRecord(1, &H1234, {1, 2})
        ' Each bad line in turn: no leading S, a non-hex digit, a wrong checksum, a dropped
        ' checksum byte that breaks the count, and the type S4.
        Assert.Equal(1, cpu.SetMotData("X" & good.Substring(1)))
        Assert.Equal(1, cpu.SetMotData(good.Substring(0, 8) & "G" & good.Substring(9)))
        Assert.Equal(1, cpu.SetMotData(good.Substring(0, good.Length - 2) & "00"))
        Assert.Equal(1, cpu.SetMotData(good.Substring(0, good.Length - 2)))
        Assert.Equal(1, cpu.SetMotData("S4" & good.Substring(2)))
        Assert.Equal(&HFF, cpu.ReadMemory(&H1234))
        Assert.False(cpu.OpenBinFile("/nonexistent.mot"))
    End Sub

    <Fact>
    Public Sub FlashMacroChoosesTheBlocks()
        StartForm()
        Dim cpu As New RX113_CPU
        Dim txt As New TextBox
        Dim bar As New ProgressBar
        cpu.OpenBinFile(MotFile(&HFFF00, "DEV01", &HE0000, "font", &HDFFC0, "1.20", &H80000, "outside"))
        ' 384 KB leaves A0000 to FFFFF, so block 7 at 80000, which holds the text outside, is not
        ' taken in Auto.
        cpu.ROM_SIZE = 384
        Using line As New DeviceLine("DEV01", "0.90", "2.00")
            sio.COMM = line.Port
            sio.SioSendData("++++", 200)
            sio.ECHO = False
            Dim erased = Function(auto As Boolean)
                             Assert.True(cpu.FlashMacro(auto, txt, bar))
                             ' Character 8 follows AL~ERASE and is the first hex digit of the
                             ' block start: F for block 0, E for 1, D for 2, C for 3, 8 for 7.
                             Return String.Join(" ", line.Sent().Where(Function(c) c.Contains("ERASE")).Select(Function(c) c.Substring(8, 1)))
                         End Function
            ' Auto takes the blocks with data inside the top 384 KB, block 0 with the OS and not
            ' block 1 when the font is skipped; Manual takes the chosen blocks.
            Assert.Equal("E D", erased(True))
            cpu.INCLUDE_OS = True
            cpu.SKIP_FONT = True
            Assert.Equal("F D", erased(True))
            cpu.TARGET_BLOCK(3) = True
            cpu.TARGET_BLOCK(7) = True
            Assert.Equal("C 8", erased(False))
            ' Block 3 is empty, so only block 7's one page is written: one step of one.
            Assert.Equal({1, 1}, {bar.Value, bar.Maximum})
        End Using
        ' A failed reply stops the flash.
        sio.COMM = "/dev/null/none"
        ' INCLUDE_OS is still set, so block 0 comes first and its erase gets no OK on the port
        ' that cannot open.
        Assert.False(cpu.FlashMacro(True, txt, bar))
        Assert.Equal("NG: erase block 0", txt.Text)
    End Sub
End Class
