Public Class Form1Tests
    Shared Sub Connect(f As Form1, port As String)
        f.cmbCom.Items.Add(port)
        f.cmbCom.SelectedItem = port
    End Sub

    <Fact>
    Public Sub StartLoadsTheSavedMotFile()
        Dim f As Form1 = StartForm(MotFile(&HFFF00, "DEV01", &HDFFC0, "1.20 - 005", &HDFFA0, "2.00", &HDFF00, "a comment", &HDFFD0, "boot1"))
        ' The sub-version suffix is hidden unless Control and Shift are held at load.
        Assert.Equal({"DEV01", "1.20", "2.00", "a comment", "boot1"}, {f.txtMOTmodel.Text, f.txtMOTver.Text, f.txtMotDspVer.Text, f.txtMOTcommentLong.Text, f.txtMOTcomment.Text})
        ' The title joins the model, the version in parentheses and the short comment from DFFD0.
        Assert.Equal("DEV01 (1.20) boot1", f.Text)
        Assert.True(f.btnFlash.Enabled)

        Dim bad As String = MotFile(&HFFF00, "DEV01")
        ' S1FF is four characters, under the six SetMotData needs, so OpenBinFile returns False
        ' and the file box stays empty.
        IO.File.AppendAllText(bad, "S1FF" & vbCrLf)
        f = StartForm(bad)
        Assert.Equal("", f.txtMOT.Text)
    End Sub

    <Fact>
    Public Sub MotFileButtonLoadsTheChosenFile()
        Dim f As Form1 = StartForm()
        Dim mot As String = MotFile(&HFFF00, "DEV01")
        ' Chooses the file in the open dialog once it shows.
        Dim t As New Timer With {.Interval = 200, .Enabled = True}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               Dim flags = BindingFlags.Instance Or BindingFlags.NonPublic
                               CType(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(f.OpenFileDialog1), ComboBox).Text = mot
                               GetType(FileDialog).GetMethod("OnClickOpenSaveButton", flags).Invoke(f.OpenFileDialog1, {Nothing, EventArgs.Empty})
                           End Sub
        Run(f, "btnOpenMOT_Click")
        Assert.Equal(mot, f.txtMOT.Text)
        Assert.True(f.btnFlash.Enabled)
        ' The record for FFFFFF00 lands at FFF00, its low 20 bits, so the byte there is the D of
        ' DEV01.
        Assert.Equal(AscW("D"c), CType(GetType(Form1).GetField("cpu", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f), RX113_CPU).ReadMemory(&HFFF00))
    End Sub

    <Fact>
    Public Sub ChecksumSumsTheImageOverTheRange()
        Dim f As Form1 = StartForm(MotFile(&HDFFC0, "1.20"))
        ' Start and end are typed in hex and the sum shows in hex: 31+2E+32+30 for the characters
        ' of 1.20 gives C1.
        f.txtCS0.Text = "DFFC0"
        f.txtCS1.Text = "DFFC3"
        Run(f, "btnCS_Click")
        Assert.Equal(Hex(AscW("1"c) + AscW("."c) + AscW("2"c) + AscW("0"c)), f.txtCS2.Text)
        ' An empty start counts as 0, so the sum covers addresses 0 to 3 of the erased image: four
        ' FF bytes give 3FC.
        f.txtCS0.Text = ""
        f.txtCS1.Text = "3"
        Run(f, "btnCS_Click")
        Assert.Equal("3FC", f.txtCS2.Text)
    End Sub

    <Fact>
    Public Sub VersionReadsTheDevice()
        Dim f As Form1 = StartForm()
        Using line As New DeviceLine("DEV01", "0.90-001", "2.00")
            Connect(f, line.Port)
            Run(f, "btnVer_Click")
            Assert.Equal("0.90", f.txtVer.Text)
            Run(f, "btnVerClr_Click")
            Assert.Equal("", f.txtVer.Text)
        End Using
        ' With no device on the port, the UART check gets no reply and shows "NG".
        Connect(f, "/dev/null/none")
        ' The path cannot be opened as a port, so SioSendData returns the empty string from its
        ' catch.
        Assert.Equal("", sio.SioSendData("++++", 200))
    End Sub

    <Fact>
    Public Sub SerialAndCsmAreWrittenThenReadBack()
        Dim f As Form1 = StartForm()
        Using line As New DeviceLine("DEV01", "0.90", "2.00")
            Connect(f, line.Port)
            ' Nothing stored yet: the read gets no reply and shows "ERR".
            Assert.Equal("", sio.SioSendData("AL~SER", 200))
            f.txtSer.Text = "SN0042"
            f.txtCSM.Text = "CSM7"
            Run(f, "btnSer_Click")
            Run(f, "btnCSM_Click")
            Run(f, "btnSerClr_Click")
            Run(f, "btnCSMclr_Click")
            Assert.Equal("", f.txtSer.Text & f.txtCSM.Text)
            Run(f, "btnSer_Click")
            Run(f, "btnCSM_Click")
            Assert.Equal("SN0042", f.txtSer.Text)
            Assert.Equal("CSM7", f.txtCSM.Text)
            ' Each of btnSer_Click and btnCSM_Click writes when its box holds text and reads when
            ' it is empty; the clear buttons send nothing.
            Assert.Equal({"AL~SER", "AL~SERSN0042", "AL~CSMCSM7", "AL~SER", "AL~CSM"}, line.Sent())
        End Using
    End Sub

    <Fact>
    Public Sub OptionsChangeWhatIsSent()
        Dim f As Form1 = StartForm()
        Using line As New DeviceLine("DEV01", "0.90", "2.00")
            Connect(f, line.Port)
            ' The device echoes each command line before its reply until it gets "++++".
            f.chkEcho.Checked = False
            ' With sio's ECHO off while the device still echoes, the first line read back is the
            ' command itself.
            Assert.Equal("AL~VER", sio.SioSendData("AL~VER", 500))
            Threading.Thread.Sleep(200)
            f.chkEcho.Checked = True
            Assert.Equal("0.90", sio.SioSendData("AL~VER", 500))
            f.chkNoCr.Checked = True
            ' Sent with no line end, the command never completes a line at the device, so no reply
            ' comes before the timeout.
            Assert.Equal("", sio.SioSendData("AL~VER", 300))
        End Using
    End Sub

    <Fact>
    Public Sub BlockBoxesFollowManualAndThePresets()
        Dim f As Form1 = StartForm()
        ' Out of its hidden tab, so that the boxes' own visibility shows.
        f.grpBlock.Parent = Nothing
        f.grpBlock.Visible = True
        Dim boxes = {f.chk0, f.chk1, f.chk2, f.chk3, f.chk4, f.chk5, f.chk6, f.chk7, f.chk8, f.chk9}
        f.rdoManual.Checked = True
        Assert.True(boxes.All(Function(b) b.Visible) AndAlso f.btn512.Visible AndAlso f.btn384.Visible AndAlso f.btn256.Visible)
        For Each preset In {"btn512_Click", "btn384_Click", "btn256_Click"}
            Run(f, preset)
            ' Worked case: 384 gives last 7, so boxes 1 to 7 are checked and 0, 8 and 9 are not;
            ' no preset checks box 0.
            Dim last As Integer = If(preset = "btn512_Click", 9, If(preset = "btn384_Click", 7, 5))
            Assert.Equal(Enumerable.Range(0, 10).Select(Function(k) k >= 1 AndAlso k <= last), boxes.Select(Function(b) b.Checked))
        Next
        f.rdoAuto.Checked = True
        Assert.False(boxes.Any(Function(b) b.Visible) OrElse f.btn512.Visible)
    End Sub

    <Fact>
    Public Sub FlashWritesTheImageAndVersionShowsIt()
        Dim f As Form1 = StartForm(MotFile(&HFFF00, "DEV01", &HDFFC0, "1.20", &HDFFA0, "2.00", &HE0000, "font"))
        Using line As New DeviceLine("DEV01", "0.90", "2.00")
            Connect(f, line.Port)
            Run(f, "btnFlash_Click")
            Assert.Equal("Flash OK", f.txtFlash.Text)
            Run(f, "btnVer_Click")
            Assert.Equal("1.20", f.txtVer.Text)
            ' Only blocks 1 and 2 are erased, block 0 is left out though it holds the model, and
            ' the version read back is the one the flash wrote at DFFC0.
            Assert.Equal({"AL~ERASEE0000EFFFF", "AL~ERASED0000DFFFF"}, line.Sent().Where(Function(c) c.Contains("ERASE")).ToArray)
        End Using
    End Sub
End Class
