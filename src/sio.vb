Module sio
    Public COMM As String
    Public BAUD_RATE As Integer
    Public ECHO As Boolean
    Public CRLF As Boolean
    Public NO_CR As Boolean
    Dim port As System.IO.Ports.SerialPort

    ''' <summary>
    ''' Sends data with its line end and returns the reply line without its line end. When ECHO is
    ''' on, the device first sends the command back as a line of its own, and that line is dropped.
    ''' Returns "" when no whole line comes within timeout ms, or when the port cannot be opened.
    ''' </summary>
    Public Function SioSendData(data As String, timeout As Integer) As String
        Dim deadline As Date = Now.AddMilliseconds(timeout)
        Try
            If port Is Nothing OrElse Not port.IsOpen Then
                port = New System.IO.Ports.SerialPort(COMM, BAUD_RATE, System.IO.Ports.Parity.None, 8, System.IO.Ports.StopBits.One)
                port.Open()
            End If
            port.DiscardInBuffer()
            If NO_CR Then
                port.Write(data)
            ElseIf CRLF Then
                port.Write(data & vbCrLf)
            Else
                port.Write(data & vbCr)
            End If
            If ECHO Then ReadLine(deadline)
            Return ReadLine(deadline)
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Reads up to the next CR or LF, leaving empty lines aside, and throws a TimeoutException at the
    ''' deadline.
    ''' </summary>
    Private Function ReadLine(deadline As Date) As String
        Dim line As String = ""
        Dim c As Char
        Dim wait As Integer
        Do
            wait = CInt((deadline - Now).TotalMilliseconds)
            If wait <= 0 Then Throw New TimeoutException()
            port.ReadTimeout = wait
            c = ChrW(port.ReadChar())
            If c <> vbCr AndAlso c <> vbLf Then
                line = line & c
            ElseIf line <> "" Then
                Return line
            End If
        Loop
    End Function

    Public Sub SioClose()
        If port IsNot Nothing Then port.Close()
    End Sub
End Module
