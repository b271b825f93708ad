' Drives a flashing and maintenance tool for a target device over a serial link, with one form
' holding all of its logic. At load, an environment check either lets the form through or asks for
' a pass code that is shown as an encoded machine code. StartForm then restores the saved
' settings, loads the MOT image into the cpu object and shows text fields read from fixed image
' addresses. Each button that talks to the device disables the form, sends commands through sio,
' reads the reply into strRx, and then closes the port and enables the form again. Flashing checks
' the link, the model and the DSP version, then switches sio to the flash baud rate and hands the
' work to cpu.FlashMacro.
Imports System.Text.RegularExpressions
Public Class Form1
    ''' <summary>
    ''' Pass code dialog, used only when none of the environment checks in Form1_Load match.
    ''' </summary>
    Dim pwbox As New Form2
    ''' <summary>
    ''' Holds the last device reply and is shared by every button handler, so each handler reads it
    ''' straight after its own send.
    ''' </summary>
    Dim strRx As String
    ''' <summary>
    ''' Holds the loaded image; StartForm, the model check and the flash run all read the same
    ''' instance.
    ''' </summary>
    Dim cpu As New RX113_CPU
    ''' <summary>
    ''' When 1, version strings have their " - nnn" suffix removed; holding Ctrl+Shift at load sets
    ''' it to 0 so the full string is shown.
    ''' </summary>
    Dim intHideSubVersion As Integer = 1
    ''' <summary>
    ''' Index-ordered block checkboxes 0 to 9, filled in StartForm; the preset buttons and manual
    ''' flashing rely on this order.
    ''' </summary>
    Dim chkBlock() As CheckBox

    Private Sub Form1_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        ' The current choices are saved whenever the form loses activation, so they come back the
        ' next time StartForm runs.
        My.Settings.baudFlash = cmbBaudFlash.SelectedItem
        My.Settings.baud = cmbBaud.SelectedItem
        My.Settings.comm = cmbCom.SelectedItem
        My.Settings.mot = txtMOT.Text
        My.Settings.echo = chkEcho.Checked
        My.Settings.crlf = chkCrLf.Checked
        My.Settings.skipFont = chkSkipFont.Checked
    End Sub

    Private Function MsbLsbAnd01InvertHex(in_data As Byte) As String
        '-----------------------------------------------------------------------
        '  data: 1bit/4bit(msb<->lsb)
        '-----------------------------------------------------------------------
        ' ORG
        '  01234567 -> 76543210
        ' PROCESS
        '  1. and 76543210
        ' INVERT
        '  01234567 -> 76543210
        '-----------------------------------------------------------------------
        Dim i, j As Byte
        Dim i_mask, j_mask As Byte
        Dim strRet As String

        ' Inverts every bit before reversing them, so applying the function twice returns the
        ' original byte, which DecodeMyOrg2string relies on.
        in_data = 255 - in_data

        j = 0
        i_mask = 1
        j_mask = 128
        ' Runs exactly eight times: i_mask walks bit 0 to bit 7 and then shifts out to 0, while
        ' j_mask walks bit 7 down to bit 0. Example: &H41 inverts to &HBE (10111110) and reverses
        ' to 01111101, which is "7D".
        Do
            If (i_mask And in_data) <> 0 Then
                j = j Or j_mask
            End If

            i_mask = i_mask << 1
            j_mask = j_mask >> 1

        Loop While i_mask <> 0

        ' Pads to two digits so that every encoded byte takes exactly two characters, which keeps
        ' the decoder's fixed-width slicing aligned.
        If j < 16 Then
            strRet = "0" & Hex(j)
        Else
            strRet = Hex(j)
        End If

        Return strRet

    End Function

    ''' <summary>
    ''' Encodes each character as its ANSI code, one or two bytes, with each byte passed through
    ''' MsbLsbAnd01InvertHex, giving two hex digits per byte.
    ''' </summary>
    Private Function EncodeString2myOrg(strArg As String) As String
        Dim i As Integer
        Dim work As String = ""
        Dim cWk As String
        Dim charCode As String

        For i = 0 To Len(strArg) - 1
            cWk = Mid(strArg, i + 1, 1)
            charCode = Asc(cWk)
            ' Asc can return negative values for double-byte characters, so 65536 is added to
            ' bring them back into the unsigned 16-bit range.
            Do While charCode < 0
                charCode = charCode + 65536
            Loop
            ' Codes above 255 are split into high and low bytes, padded to four hex digits first
            ' so that the two Mid slices always land on whole bytes.
            If charCode > 255 Then
                cWk = Hex(charCode)
                Do While cWk.Length < 4
                    cWk = "0" & cWk
                Loop
                work = work & MsbLsbAnd01InvertHex(Val("&H" & Mid(cWk, 1, 2)))
                work = work & MsbLsbAnd01InvertHex(Val("&H" & Mid(cWk, 3, 2)))
            Else
                work = work & MsbLsbAnd01InvertHex(charCode)
            End If
        Next
        Return work
    End Function

    ''' <summary>
    ''' Reverses EncodeString2myOrg: each two-digit pair is transformed back, and a result of 128 or
    ''' more is taken as a lead byte that joins with the next pair into a single Chr code.
    ''' </summary>
    Private Function DecodeMyOrg2string(strArg As String) As String
        Dim i, charCode, dataL As Integer
        Dim work As String = ""
        Dim workL As String

        Do While strArg <> ""
            charCode = Convert.ToInt32(MsbLsbAnd01InvertHex(Convert.ToInt32(Mid(strArg, 1, 2), 16)), 16)
            If charCode >= 128 Then
                dataL = Convert.ToInt32(MsbLsbAnd01InvertHex(Convert.ToInt32(Mid(strArg, 3, 2), 16)), 16)
                work = work + Chr(charCode * 256 + dataL)
                strArg = Mid(strArg, 5)
            Else
                work = work & Chr(charCode)
                strArg = Mid(strArg, 3)
            End If
        Loop
        Return work
    End Function

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The Ctrl+Shift check comes before all the others, so holding those keys skips the pass
        ' code check entirely.
        If Control.ModifierKeys = (Keys.Control Or Keys.Shift) Then
            intHideSubVersion = 0
        Else
            ' The first two branches are empty on purpose: a matching account or date window
            ' simply falls through to StartForm.
            If System.Environment.UserDomainName = "MAKERDOMAIN" AndAlso System.Environment.MachineName = "devpc.example" AndAlso System.Environment.UserName = "devuser" Then
            ElseIf Regex.IsMatch(DateTime.Now.ToString("yyyy_MMdd"), "^2025_050[1-9]$") OrElse Regex.IsMatch(DateTime.Now.ToString("yyyy_MM"), "^2025_0[67]$") Then
            ElseIf System.Environment.UserDomainName = "CUSTOMER1" AndAlso Regex.IsMatch(System.Environment.MachineName, "^P[A-Z]\d{3,}") Then
                ' A matching domain and machine-name pattern still starts the form, but shows
                ' lblOutOfDay.
                lblOutOfDay.Visible = True
            Else
                ' For any other environment, a code is built from the domain, machine and user
                ' names: each is turned into Shift-JIS bytes, then Base64, then
                ' EncodeString2myOrg, and the three are shown one per line.
                Dim k0 As String = System.Environment.UserDomainName
                Dim k1 As String = System.Environment.MachineName
                Dim k2 As String = System.Environment.UserName
                k0 = Convert.ToBase64String(System.Text.Encoding.GetEncoding("SJIS").GetBytes(k0))
                k1 = Convert.ToBase64String(System.Text.Encoding.GetEncoding("SJIS").GetBytes(k1))
                k2 = Convert.ToBase64String(System.Text.Encoding.GetEncoding("SJIS").GetBytes(k2))
                k0 = EncodeString2myOrg(k0)
                k1 = EncodeString2myOrg(k1)
                k2 = EncodeString2myOrg(k2)
                pwbox.ViewCode(k0 & vbCrLf & k1 & vbCrLf & k2)
                pwbox.ShowDialog()
                ' Only an OK result leaves the form open; Cancel or any other result closes it.
                If pwbox.Result = DialogResult.OK Then
                ElseIf pwbox.Result = DialogResult.Cancel Then
                    Me.Close()
                Else
                    Me.Close()
                End If
            End If
        End If
        StartForm()
    End Sub

    ''' <summary>
    ''' The start that follows the pass code check: settings, ports, the MOT file and the image fields.
    ''' </summary>
    Private Sub StartForm()
        Dim i As Integer
        '-----------------------------------
        ReDim chkBlock(9)
        chkBlock(0) = chk0
        chkBlock(1) = chk1
        chkBlock(2) = chk2
        chkBlock(3) = chk3
        chkBlock(4) = chk4
        chkBlock(5) = chk5
        chkBlock(6) = chk6
        chkBlock(7) = chk7
        chkBlock(8) = chk8
        chkBlock(9) = chk9

        Me.Text = Me.GetType.Assembly.GetName.Name
        For Each COMname As String In My.Computer.Ports.SerialPortNames
            cmbCom.Items.Add(COMname)
        Next

        ' The first port is selected as a fallback before the saved port name is applied.
        If cmbCom.Items.Count > 0 Then cmbCom.SelectedIndex = 0
        cmbCom.SelectedItem = My.Settings.comm

        cmbBaud.Items.Add("2400")
        cmbBaud.Items.Add("38400")
        cmbBaud.Items.Add("57600")
        cmbBaud.Items.Add("115200")
        cmbBaud.SelectedItem = My.Settings.baud

        cmbBaudFlash.Items.Add("2400")
        cmbBaudFlash.Items.Add("38400")
        cmbBaudFlash.Items.Add("57600")
        cmbBaudFlash.Items.Add("115200")
        cmbBaudFlash.SelectedItem = My.Settings.baudFlash

        chkEcho.Checked = My.Settings.echo
        chkCrLf.Checked = My.Settings.crlf
        chkSkipFont.Checked = My.Settings.skipFont

        ' sio is given the restored values here, because the change handlers below only keep it in
        ' step after this point.
        sio.COMM = cmbCom.SelectedItem
        sio.BAUD_RATE = cmbBaud.SelectedItem
        sio.ECHO = chkEcho.Checked
        sio.CRLF = chkCrLf.Checked
        sio.NO_CR = chkNoCr.Checked

        txtMOT.Text = My.Settings.mot
        OpenMot()

        rdoAuto.Checked = True


        'OPEN MOT file
        For i = 0 To arMOT.Length - 1
            If cpu.SetMotData(arMOT(i)) = 1 Then Exit For
        Next

        If i = arMOT.Length Then
            Dim m As String

            cpu.MOT_LOADED = True
            btnFlash.Enabled = True

            'Model name
            m = ""
            ' Each field is read from a fixed image address range: reading stops at a 0 byte,
            ' skips bytes outside 32 to 126, and keeps the printable ones as text.
            For j As Integer = &HFFF00 To &HFFF0F
                If cpu.ReadMemory(j) = 0 Then Exit For
                If (cpu.ReadMemory(j) < 32) Then Continue For
                If cpu.ReadMemory(j) > 126 Then Continue For
                m = m & Chr(cpu.ReadMemory(j))
            Next
            txtMOTmodel.Text = m

            'Version
            m = ""
            For j As Integer = &HDFFC0 To &HDFFCF
                If cpu.ReadMemory(j) = 0 Then Exit For
                If (cpu.ReadMemory(j) < 32) Then Continue For
                If cpu.ReadMemory(j) > 126 Then Continue For
                m = m & Chr(cpu.ReadMemory(j))
            Next
            ' Removes a dash followed by three digits, so "V1.20 - 003" becomes "V1.20".
            If intHideSubVersion = 1 Then m = Regex.Replace(m, " *- *\d\d\d", "")
            txtMOTver.Text = m

            'DSP Version
            m = ""
            For j As Integer = &HDFFA0 To &HDFFAF
                If cpu.ReadMemory(j) = 0 Then Exit For
                If (cpu.ReadMemory(j) < 32) Then Continue For
                If cpu.ReadMemory(j) > 126 Then Continue For
                m = m & Chr(cpu.ReadMemory(j))
            Next
            txtMotDspVer.Text = m

            'Comment
            m = ""
            For j As Integer = &HDFF00 To &HDFF7F
                If cpu.ReadMemory(j) = 0 Then Exit For
                If (cpu.ReadMemory(j) < 32) Then Continue For
                If cpu.ReadMemory(j) > 126 Then Continue For
                m = m & Chr(cpu.ReadMemory(j))
            Next
            txtMOTcommentLong.Text = m

            'bootcomm
            m = ""
            For j As Integer = &HDFFD0 To &HDFFDF
                If cpu.ReadMemory(j) = 0 Then Exit For
                If (cpu.ReadMemory(j) < 32) Then Continue For
                If cpu.ReadMemory(j) > 126 Then Continue For
                m = m & Chr(cpu.ReadMemory(j))
            Next
            txtMOTcomment.Text = m

        End If

        Me.Text = txtMOTmodel.Text & " (" & txtMOTver.Text & ") " & txtMOTcomment.Text
    End Sub

    Private Sub SetControl(val As Boolean)
        ' Disabling the whole form during a serial exchange prevents a second click from starting
        ' another exchange while the first is running.
        Me.Enabled = val
    End Sub

    Private Sub btnFlash_Click(sender As Object, e As EventArgs) Handles btnFlash.Click
        SetControl(False)
        Dim i, j, len As Integer
        Dim blnErr As Boolean = False

        txtFlash.Text = ""

        '---------------------------
        ' Uart Check
        '---------------------------
        'uart_check
        sio.ECHO = False
        txtFlash.Text = "Uart check"
        ' The link handshake sends "++++" and expects "@00"; an "@02" reply gets one retry after
        ' 500 ms, and any other reply aborts.
        strRx = sio.SioSendData("++++", 200)

        Select Case strRx
            Case "@00"      'command echo up
            Case "@02"
                System.Threading.Thread.Sleep(500)
                strRx = sio.SioSendData("++++", 200)
                If strRx <> "@00" Then
                    MsgBox("NG")
                    GoTo FAILED
                End If
            Case Else
                MsgBox("NG")
                GoTo FAILED
        End Select

        'Auto type id check
        If chkSkipModel.Checked = False Then
            ' If the device's reply is empty, the model check is skipped.
            strRx = sio.SioSendData("AL" + Chr(&H7E) + "WHO", 200)
            If strRx <> "" Then
                len = strRx.Length
                For i = 0 To len - 1
                    ' Counts how many leading reply characters match the model bytes stored at
                    ' &HFFF00.
                    If cpu.ReadMemory(&HFFF00 + i) <> Asc(Mid(strRx, i + 1, 1)) Then
                        Exit For
                    End If
                Next
                ' A full match followed by a non-printable image byte means the names are equal,
                ' so the code jumps ahead. Example: reply "ABC" with image "ABC" then 0 passes,
                ' but an image holding "ABCD" does not.
                If i = len Then
                    'check
                    If cpu.ReadMemory(&HFFF00 + i) < 33 Then
                        'blank = no check
                        GoTo DSP_CHECK
                    ElseIf cpu.ReadMemory(&HFFF00 + i) > 126 Then
                        'blank = no check
                        GoTo DSP_CHECK
                    End If
                End If
                i = 0
                ' On a mismatch, the first eight image bytes are scanned; the check passes only if
                ' none of them is printable, meaning the image carries no model name. Otherwise it
                ' fails.
                While i <= 7
                    If cpu.ReadMemory(&HFFF00 + i) > 32 AndAlso cpu.ReadMemory(&HFFF00 + i) < 127 Then Exit While
                    i = i + 1
                End While
                If i <> 8 Then
                    MsgBox("MODEL NG (" & strRx & ")")
                    GoTo FAILED
                End If
            End If
        End If

DSP_CHECK:
        'Dsp check 
        strRx = sio.SioSendData("AL" + Chr(&H7E) + "DSPTHRUvr", 1000) 'DSP
        ' The first two reply characters are dropped before comparing with the image's DSP
        ' version. A mismatch does not stop the flash; it only shows a notice at the end.
        If Mid(strRx, 3) <> txtMotDspVer.Text Then blnErr = True

        'Close
        sio.SioClose()

        '---------------------------
        ' Connection/Startup
        '---------------------------
        System.Threading.Thread.Sleep(100)
        ' The port is closed before the baud rate changes, so the flash run opens it again at the
        ' flash rate.
        sio.BAUD_RATE = cmbBaudFlash.SelectedItem

        '---------------------------
        ' Flash
        '---------------------------
        If rdoManual.Checked Then
            ' In auto mode TARGET_BLOCK is left untouched, and FlashMacro receives rdoAuto.Checked
            ' to make the choice.
            For j = 0 To 9
                cpu.TARGET_BLOCK(j) = chkBlock(j).Checked
            Next
        End If

        'sio
        cpu.ROM_SIZE = 384
        cpu.SKIP_FONT = chkSkipFont.Checked
        cpu.INCLUDE_OS = chkOS.Checked
        If cpu.FlashMacro(rdoAuto.Checked, txtFlash, pbar) = False Then
            MsgBox("ERROR")
            GoTo FAILED
        End If

' Reached after a successful flash as well as after a failure, so the normal baud rate, the closed
' port and the re-enabled form are restored on every path.
FAILED:
        '---------------------------
        ' Close
        '---------------------------
        'sio
        sio.BAUD_RATE = cmbBaud.SelectedItem
        sio.SioClose()

        pbar.Visible = False
        SetControl(True)

        ' Shown after cleanup on every path, including an aborted flash, whenever the DSP versions
        ' differed.
        If blnErr = True Then
            MessageBox.Show("After this, DSP update is required", "DSP update", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub btnVer_Click(sender As Object, e As EventArgs) Handles btnVer.Click
        'Send
        SetControl(False)
        txtVer.Text = ""

        'uart_check
        sio.ECHO = False
        ' Uses the same handshake as btnFlash_Click before asking for the version.
        strRx = sio.SioSendData("++++", 200)

        Select Case strRx
            Case "@00"      'ECHO UP
            Case "@02"
                System.Threading.Thread.Sleep(500)
                strRx = sio.SioSendData("++++", 200)
                If strRx <> "@00" Then
                    MsgBox("NG")
                    GoTo FAILED
                End If
            Case Else
                MsgBox("NG")
                GoTo FAILED
        End Select

        'Version check
        strRx = sio.SioSendData("AL" + Chr(&H7E) + "VER", 200)
        If strRx = "" Then
            MsgBox("ERR")
        Else
            If intHideSubVersion = 1 Then strRx = Regex.Replace(strRx, " *- *\d\d\d", "")
            txtVer.Text = strRx
        End If


        '---------------------------
        ' Close
        '---------------------------
FAILED:
        'sio
        sio.SioClose()
        SetControl(True)


    End Sub


    Private Sub btnCS_Click(sender As Object, e As EventArgs) Handles btnCS.Click
        txtCS2.Text = ""
        ' Both boxes are parsed as hex, and the checksum from cpu.GetCS is shown as hex.
        txtCS2.Text = Hex(cpu.GetCS(Val("&H" + txtCS0.Text), Val("&H" + txtCS1.Text)))

    End Sub

    ''' <summary>
    ''' Reads the MOT file named in txtMOT into the image, at the start and from "mot file".
    ''' </summary>
    Private Sub OpenMot()
        If txtMOT.Text <> "" Then
            ' On failure the path is cleared and btnFlash stays disabled.
            If cpu.OpenBinFile(txtMOT.Text) Then
                btnFlash.Enabled = True
            Else
                btnFlash.Enabled = False
                txtMOT.Text = ""
            End If
        End If
    End Sub

    Private Sub btnOpenMOT_Click(sender As Object, e As EventArgs) Handles btnOpenMOT.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            txtMOT.Text = OpenFileDialog1.FileName
            OpenMot()
        End If
    End Sub


    Private Sub cmbCom_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCom.SelectedIndexChanged
        sio.COMM = cmbCom.SelectedItem
    End Sub

    Private Sub cmbbaud_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBaud.SelectedIndexChanged
        sio.BAUD_RATE = cmbBaud.SelectedItem
    End Sub

    Private Sub chkEcho_CheckedChanged(sender As Object, e As EventArgs) Handles chkEcho.CheckedChanged
        sio.ECHO = chkEcho.Checked
    End Sub

    Private Sub chkCrLf_CheckedChanged(sender As Object, e As EventArgs) Handles chkCrLf.CheckedChanged
        sio.CRLF = chkCrLf.Checked
    End Sub


    Private Sub rdoAuto_CheckedChanged(sender As Object, e As EventArgs) Handles rdoAuto.CheckedChanged
        ' Because both radio buttons change together, this handler alone shows or hides the block
        ' controls to match manual mode.
        Dim i As Integer
        For i = 0 To 9
            chkBlock(i).Visible = rdoManual.Checked
        Next
        btn512.Visible = rdoManual.Checked
        btn384.Visible = rdoManual.Checked
        btn256.Visible = rdoManual.Checked
    End Sub
    Private Sub rdoManual_CheckedChanged(sender As Object, e As EventArgs) Handles rdoManual.CheckedChanged

    End Sub

    Private Sub btn512_Click(sender As Object, e As EventArgs) Handles btn512.Click
        Dim i As Integer
        ' Every preset first clears all ten blocks, so block 0 always ends up unchecked; 512 then
        ' checks blocks 1 to 9, 384 checks 1 to 7 and 256 checks 1 to 5.
        For i = 0 To 9
            chkBlock(i).Checked = False
        Next
        For i = 1 To 9
            chkBlock(i).Checked = True
        Next

    End Sub

    Private Sub btn384_Click(sender As Object, e As EventArgs) Handles btn384.Click
        Dim i As Integer
        For i = 0 To 9
            chkBlock(i).Checked = False
        Next
        For i = 1 To 7
            chkBlock(i).Checked = True
        Next
    End Sub

    Private Sub btn256_Click(sender As Object, e As EventArgs) Handles btn256.Click
        Dim i As Integer
        For i = 0 To 9
            chkBlock(i).Checked = False
        Next
        For i = 1 To 5
            chkBlock(i).Checked = True
        Next
    End Sub

    Private Sub chkNoCr_CheckedChanged(sender As Object, e As EventArgs) Handles chkNoCr.CheckedChanged
        sio.NO_CR = chkNoCr.Checked
    End Sub


#Region "Wait"
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Pumps messages until Timer1 fires and its tick handler disables the timer, which gives a
    ''' delay that keeps the window responsive.
    ''' </summary>
    Private Sub Wait(TimeVal As Short)
        '*The argument is in millisecond.
        Timer1.Interval = TimeVal
        Timer1.Enabled = True
        Do While Timer1.Enabled
            Application.DoEvents()
        Loop
    End Sub
#End Region

    Private Sub btnCSM_Click(sender As Object, e As EventArgs) Handles btnCSM.Click
        SetControl(False)
        ' An empty box reads the value from the device; a filled box writes it with a longer 1000
        ' ms timeout and expects "OK" back.
        If txtCSM.Text = "" Then
            strRx = sio.SioSendData("AL" + Chr(&H7E) + "CSM", 200)
            If strRx = "" Then
                GoTo ERR
            Else
                txtCSM.Text = strRx
            End If
        Else
            strRx = sio.SioSendData("AL" + Chr(&H7E) + "CSM" + txtCSM.Text, 1000)
            If strRx <> "OK" Then
                GoTo ERR
            End If
        End If

        ' Skips the error message on success; both paths end at CLOSE1, so the port is always
        ' closed and the form always enabled again.
        GoTo CLOSE1
ERR:
        MsgBox("ERR")
CLOSE1:
        sio.SioClose()
        SetControl(True)
    End Sub

    Private Sub btnSer_Click(sender As Object, e As EventArgs) Handles btnSer.Click
        SetControl(False)
        ' Follows the same read-if-empty, write-if-filled rule as btnCSM_Click, using the SER
        ' command.
        If txtSer.Text = "" Then
            strRx = sio.SioSendData("AL" + Chr(&H7E) + "SER", 200)
            If strRx = "" Then
                GoTo ERR
            Else
                txtSer.Text = strRx
            End If

        Else
            strRx = sio.SioSendData("AL" + Chr(&H7E) + "SER" + txtSer.Text, 1000)
            If strRx <> "OK" Then
                GoTo ERR
            End If
        End If

        GoTo CLOSE1
ERR:
        MsgBox("ERR")
CLOSE1:
        sio.SioClose()
        SetControl(True)

    End Sub

    Private Sub btnSerClr_Click(sender As Object, e As EventArgs) Handles btnSerClr.Click
        txtSer.Text = ""
    End Sub
    Private Sub btnCSMclr_Click(sender As Object, e As EventArgs) Handles btnCSMclr.Click
        txtCSM.Text = ""
    End Sub
    Private Sub btnVerClr_Click(sender As Object, e As EventArgs) Handles btnVerClr.Click
        txtVer.Text = ""
    End Sub

End Class
