' Stand-in for the device at the far end of the serial line, for trying the program without one.
' Use: mono Device.exe <port> <model> <version> <DSP version>
' It keeps a 1 MB flash erased to FF, with the model name at FFF00 and the version at DFFC0, prints
' each command line it gets and answers one line each, ended by CR. Echo is on at the start: each
' command line is sent back before the reply, but "++++" is never echoed and turns echo off.
Module Device
    Dim flash(&HFFFFF) As Byte
    Dim dspVersion As String
    Dim echo As Boolean = True
    Dim serial As String
    Dim csm As String

    Sub Main(args() As String)
        Dim port As New System.IO.Ports.SerialPort(args(0), 115200)
        Dim line As String = ""
        Dim c As Char
        Dim reply As String

        EraseFlash(&H0, &HFFFFF)
        Store(&HFFF00, args(1))
        Store(&HDFFC0, args(2))
        dspVersion = args(3)
        port.Open()
        Console.WriteLine("Ready on " & args(0))
        Do
            c = ChrW(port.ReadChar())
            If c <> vbCr AndAlso c <> vbLf Then
                line = line & c
            ElseIf line <> "" Then
                Console.WriteLine(line)
                If echo AndAlso line <> "++++" Then port.Write(line & vbCr)
                reply = Answer(line)
                If reply IsNot Nothing Then port.Write(reply & vbCr)
                line = ""
            End If
        Loop
    End Sub

    Sub EraseFlash(first As Integer, last As Integer)
        Dim i As Integer
        For i = first To last
            flash(i) = &HFF
        Next
    End Sub

    Sub Store(address As Integer, text As String)
        Dim i As Integer
        For i = 0 To text.Length - 1
            flash(address + i) = AscW(text(i))
        Next
    End Sub

    Function ReadString(address As Integer) As String
        ReadString = ""
        Do While flash(address) <> 0 AndAlso flash(address) <> &HFF
            ReadString = ReadString & ChrW(flash(address))
            address = address + 1
        Loop
    End Function

    ''' <summary>
    ''' The reply to a command line, or Nothing for none.
    ''' </summary>
    Function Answer(line As String) As String
        If line = "++++" Then
            echo = False
            Return "@00"
        End If
        If Not line.StartsWith("AL~") Then Return Nothing
        Dim cmd As String = line.Substring(3)
        Try
            If cmd = "WHO" Then Return ReadString(&HFFF00)
            If cmd = "VER" Then Return ReadString(&HDFFC0)
            If cmd = "DSPTHRUvr" Then Return "vr" & dspVersion
            If cmd = "SER" Then Return serial
            If cmd.StartsWith("SER") Then
                serial = cmd.Substring(3)
                Return "OK"
            End If
            If cmd = "CSM" Then Return csm
            If cmd.StartsWith("CSM") Then
                csm = cmd.Substring(3)
                Return "OK"
            End If
            ' ERASE with the first and last address, WRITE with the address and the data, in hex.
            If cmd.StartsWith("ERASE") Then
                EraseFlash(Convert.ToInt32(cmd.Substring(5, 5), 16), Convert.ToInt32(cmd.Substring(10, 5), 16))
                Return "OK"
            End If
            If cmd.StartsWith("WRITE") Then
                Dim address As Integer = Convert.ToInt32(cmd.Substring(5, 5), 16)
                Dim i As Integer
                For i = 0 To (cmd.Length - 10) \ 2 - 1
                    flash(address + i) = Convert.ToByte(cmd.Substring(10 + i * 2, 2), 16)
                Next
                Return "OK"
            End If
        Catch ex As Exception
        End Try
        Return Nothing
    End Function
End Module
