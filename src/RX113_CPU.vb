''' <summary>
''' The firmware image: 1 MB at addresses &amp;H00000 to &amp;HFFFFF, erased to &amp;HFF. A MOT file
''' for this CPU has its ROM at FFFxxxxx, so a record's address keeps its low 20 bits.
''' </summary>
Public Class RX113_CPU
    Public MOT_LOADED As Boolean
    Public TARGET_BLOCK(9) As Boolean
    Public ROM_SIZE As Integer
    Public SKIP_FONT As Boolean
    Public INCLUDE_OS As Boolean
    Dim memory(&HFFFFF) As Byte

    Public Sub New()
        EraseMemory()
    End Sub

    Private Sub EraseMemory()
        Dim i As Integer
        For i = 0 To &HFFFFF
            memory(i) = &HFF
        Next
    End Sub

    Public Function ReadMemory(address As Integer) As Byte
        Return memory(address)
    End Function

    ''' <summary>
    ''' The sum of the bytes from startAddress to endAddress inclusive.
    ''' </summary>
    Public Function GetCS(startAddress As Integer, endAddress As Integer) As Long
        Dim i As Integer
        Dim sum As Long = 0
        For i = startAddress To endAddress
            sum = sum + memory(i)
        Next
        Return sum
    End Function

    ''' <summary>
    ''' Erases the image and reads the MOT file into it, leaving blank lines aside. Returns False
    ''' when the file cannot be read or a line is not a valid record.
    ''' </summary>
    Public Function OpenBinFile(path As String) As Boolean
        EraseMemory()
        Try
            For Each line As String In System.IO.File.ReadAllLines(path)
                If line.Trim() <> "" AndAlso SetMotData(line) = 1 Then Return False
            Next
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Takes one Motorola S-record line. S1, S2 and S3 write their data into the image; S0, S5,
    ''' S7, S8 and S9 are taken without data. Returns 1 for a line that is not a valid record, else 0.
    ''' </summary>
    Public Function SetMotData(line As String) As Integer
        Dim b() As Byte
        Dim i, addrLen, sum As Integer
        Dim address As Long = 0

        If Not line Like "S#*" OrElse line.Length Mod 2 <> 0 OrElse line.Length < 6 OrElse Mid(line, 3) Like "*[!0-9A-Fa-f]*" Then Return 1
        Select Case Mid(line, 2, 1)
            Case "0", "1", "5", "9"
                addrLen = 2
            Case "2", "8"
                addrLen = 3
            Case "3", "7"
                addrLen = 4
            Case Else
                Return 1
        End Select

        ' b(0) is the count of the bytes after it: address, data and checksum.
        ReDim b(line.Length \ 2 - 2)
        For i = 0 To b.Length - 1
            b(i) = Convert.ToByte(Mid(line, 3 + i * 2, 2), 16)
            sum = sum + b(i)
        Next
        If b(0) <> b.Length - 1 OrElse b(0) < addrLen + 1 OrElse (sum And &HFF) <> &HFF Then Return 1

        For i = 1 To addrLen
            address = address * 256 + b(i)
        Next
        If Mid(line, 2, 1) Like "[123]" Then
            For i = addrLen + 1 To b.Length - 2
                memory((address + i - addrLen - 1) And &HFFFFF) = b(i)
            Next
        End If
        Return 0
    End Function

    ''' <summary>
    ''' The first address of block k. Block k runs from there to &amp;HFFFF above it: block 0 holds
    ''' the OS and the model name, block 1 the font, blocks 2 to 9 the application.
    ''' </summary>
    Private Function BlockStart(k As Integer) As Integer
        Return &HF0000 - k * &H10000
    End Function

    Private Function HasData(address As Integer, size As Integer) As Boolean
        Dim i As Integer
        For i = address To address + size - 1
            If memory(i) <> &HFF Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Erases the chosen blocks on the device and writes each of their 256-byte pages that holds
    ''' data. In Auto, the blocks inside the top ROM_SIZE KB that hold data, block 0 only with
    ''' INCLUDE_OS and block 1 not with SKIP_FONT; in Manual, the blocks whose TARGET_BLOCK is set.
    ''' Returns False at the first reply other than OK, with txt telling where it stopped.
    ''' </summary>
    Public Function FlashMacro(auto As Boolean, txt As TextBox, bar As ProgressBar) As Boolean
        Dim blocks As New List(Of Integer)
        Dim k, address As Integer

        For k = 0 To 9
            If Not auto Then
                If TARGET_BLOCK(k) Then blocks.Add(k)
            ElseIf BlockStart(k) >= &H100000 - ROM_SIZE * 1024 AndAlso HasData(BlockStart(k), &H10000) _
                AndAlso (k <> 0 OrElse INCLUDE_OS) AndAlso Not (k = 1 AndAlso SKIP_FONT) Then
                blocks.Add(k)
            End If
        Next

        bar.Value = 0
        bar.Maximum = 0
        For Each k In blocks
            For address = BlockStart(k) To BlockStart(k) + &HFFFF Step &H100
                If HasData(address, &H100) Then bar.Maximum = bar.Maximum + 1
            Next
        Next
        bar.Visible = True

        For Each k In blocks
            txt.Text = "Erase block " & k
            txt.Refresh()
            If sio.SioSendData("AL" + Chr(&H7E) + "ERASE" + Hex(BlockStart(k)) + Hex(BlockStart(k) + &HFFFF), 5000) <> "OK" Then
                txt.Text = "NG: erase block " & k
                Return False
            End If
            txt.Text = "Write block " & k
            txt.Refresh()
            For address = BlockStart(k) To BlockStart(k) + &HFFFF Step &H100
                If HasData(address, &H100) Then
                    If sio.SioSendData("AL" + Chr(&H7E) + "WRITE" + Hex(address) + BitConverter.ToString(memory, address, &H100).Replace("-", ""), 1000) <> "OK" Then
                        txt.Text = "NG: write " & Hex(address)
                        Return False
                    End If
                    bar.Value = bar.Value + 1
                    bar.Refresh()
                End If
            Next
        Next
        txt.Text = "Flash OK"
        Return True
    End Function
End Class
