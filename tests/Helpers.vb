<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Helpers
    ''' <summary>
    ''' Form1 as the program starts it once the pass code check lies behind: Load, which holds the
    ''' check, does not run; the start that follows it does, with mot as the saved MOT file.
    ''' </summary>
    Function StartForm(Optional mot As String = "") As TP2D_Flash_win7.Form1
        TP2D_Flash_win7.My.MySettings.Default.mot = mot
        Dim f As New TP2D_Flash_win7.Form1
        Run(f, "StartForm")
        Return f
    End Function

    ''' <summary>
    ''' Calls a private method, a handler as its control would.
    ''' </summary>
    Sub Run(target As Object, name As String)
        Dim m As MethodInfo = target.GetType.GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic)
        m.Invoke(target, If(m.GetParameters.Length = 2, {Nothing, EventArgs.Empty}, Nothing))
    End Sub

    ''' <summary>
    ''' One S-record line of the given type, with its count and checksum.
    ''' </summary>
    Function SRecord(type As Integer, address As Long, data() As Byte) As String
        Dim addrLen As Integer = If(type = 3, 4, If(type = 2, 3, 2))
        Dim b As New List(Of Byte)
        b.Add(CByte(addrLen + data.Length + 1))
        For i As Integer = addrLen - 1 To 0 Step -1
            b.Add(CByte((address >> (i * 8)) And &HFF))
        Next
        b.AddRange(data)
        b.Add(CByte(255 - (b.Sum(Function(x) CInt(x)) And &HFF)))
        Return "S" & type & BitConverter.ToString(b.ToArray).Replace("-", "")
    End Function

    ''' <summary>
    ''' A MOT file with each text at its address in the ROM at FFFxxxxx, as S3 records.
    ''' </summary>
    Function MotFile(ParamArray texts() As Object) As String
        Dim path As String = IO.Path.GetTempFileName()
        Dim lines As New List(Of String) From {"S00600004844521B"}
        For i As Integer = 0 To texts.Length - 1 Step 2
            lines.Add(SRecord(3, &HFFF00000L + texts(i), Text.Encoding.ASCII.GetBytes(texts(i + 1) & vbNullChar)))
        Next
        lines.Add("S70500000000FA")
        IO.File.WriteAllLines(path, lines)
        Return path
    End Function
End Module

''' <summary>
''' A serial line to the device stand-in: a socat pair of pseudo-terminals, the program's end at
''' Port, and stubs/Device at the other, whose printed command lines Sent returns.
''' </summary>
Class DeviceLine
    Implements IDisposable
    Public Port As String
    Dim Commands As New List(Of String)
    Dim dir As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, IO.Path.GetRandomFileName())
    Dim socat, device As Process

    Sub New(model As String, version As String, dsp As String)
        IO.Directory.CreateDirectory(dir)
        Port = IO.Path.Combine(dir, "program")
        Dim devicePort As String = IO.Path.Combine(dir, "device")
        socat = Process.Start("socat", "PTY,link=" & Port & ",raw,echo=0 PTY,link=" & devicePort & ",raw,echo=0")
        Do Until IO.File.Exists(Port) AndAlso IO.File.Exists(devicePort)
            Threading.Thread.Sleep(20)
        Loop
        Dim info As New ProcessStartInfo("mono", String.Join(" ", IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Device.exe"), devicePort, model, version, dsp))
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        device = Process.Start(info)
        AddHandler device.OutputDataReceived, Sub(s, e)
                                                  SyncLock Commands
                                                      If e.Data IsNot Nothing Then Commands.Add(e.Data)
                                                  End SyncLock
                                              End Sub
        device.BeginOutputReadLine()
        Do Until Commands.Count > 0
            Threading.Thread.Sleep(20)
        Loop
        Commands.Clear()
    End Sub

    ''' <summary>
    ''' The command lines that the device has printed since the last call, once it prints no more.
    ''' </summary>
    Function Sent() As String()
        Dim count As Integer = -1
        Do Until count = Commands.Count
            count = Commands.Count
            Threading.Thread.Sleep(200)
        Loop
        SyncLock Commands
            Sent = Commands.ToArray
            Commands.Clear()
        End SyncLock
    End Function

    Sub Dispose() Implements IDisposable.Dispose
        TP2D_Flash_win7.sio.SioClose()
        device.Kill()
        socat.Kill()
        device.WaitForExit()
        socat.WaitForExit()
        IO.Directory.Delete(dir, True)
    End Sub
End Class
