' Stand-in for the infrared remote-control board, a device that is not rebuilt here. It speaks
' the serial protocol that Form1.vb uses, on the board's end of the pseudo-terminal link (README):
' - each command byte is answered with the same byte: 10 NEC, 20 家製協, 240 send mode,
'   250 receive mode, 30 and 31 2回送信 on and off; it keeps the state they set;
' - in send mode, any other burst is a code (after the interval byte while 2回送信 is on): it
'   prints what it sends and answers 6;
' - in receive mode, a line "FORMAT HEX [LEADER]" on standard input (FORMAT is NEC or 家製協,
'   LEADER the leader's mark in 0.1 ms samples, to give a leader of no known length) is sent as
'   the board samples a signal: a sample each 0.1 ms, 1 = mark, eight samples a byte, the first
'   in the most significant bit.
' Usage: mono IrBoard.exe BOARD_END_OF_LINK
Module IrBoard
    ' Marks and spaces in samples: leader mark, leader space, bit mark, space of a 0, space of a 1.
    Private ReadOnly Timings As New Dictionary(Of String, Integer()) From {
        {"NEC", {90, 45, 6, 6, 17}}, {"家製協", {34, 17, 4, 4, 13}}}
    Private ReadOnly Commands As Byte() = {10, 20, 240, 250, 30, 31}
    Private ReadOnly Received As New Concurrent.BlockingCollection(Of Byte)
    Private Link As IO.FileStream
    Private SendMode As Boolean
    Private Format As String = "NEC"
    Private Twice As Boolean

    Sub Main(ByVal args As String())
        Dim reader As New IO.FileStream(args(0), IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite, 1)
        Link = New IO.FileStream(args(0), IO.FileMode.Open, IO.FileAccess.Write, IO.FileShare.ReadWrite, 1)
        Dim readThread As New Threading.Thread(Sub() ReadLink(reader)) With {.IsBackground = True}
        readThread.Start()
        Dim answerThread As New Threading.Thread(AddressOf Answer) With {.IsBackground = True}
        answerThread.Start()
        Console.WriteLine("board on " & args(0) & ", receive mode; type a code such as: NEC 20DF10EF")
        Dim line As String = Console.ReadLine()
        Do While line IsNot Nothing
            If line.Trim() <> "" Then SendSignal(line.Trim().Split(" "c))
            line = Console.ReadLine()
        Loop
    End Sub

    Private Sub ReadLink(ByVal reader As IO.FileStream)
        Dim buffer(255) As Byte
        Dim count As Integer = reader.Read(buffer, 0, buffer.Length)
        Do While count > 0
            For i As Integer = 0 To count - 1
                Received.Add(buffer(i))
            Next
            count = reader.Read(buffer, 0, buffer.Length)
        Loop
    End Sub

    ' A burst is what arrives with no gap of 30 ms; a burst of one command byte is a command.
    Private Sub Answer()
        Do
            Dim burst As New List(Of Byte) From {Received.Take()}
            Dim value As Byte
            Do While Received.TryTake(value, 30)
                burst.Add(value)
            Loop
            Dim command As Byte = burst(0)
            If burst.Count = 1 AndAlso Array.IndexOf(Commands, command) >= 0 Then
                Select Case command
                    Case 10 : Format = "NEC"
                    Case 20 : Format = "家製協"
                    Case 240, 250 : SendMode = (command = 240)
                    Case 30, 31 : Twice = (command = 30)
                End Select
                Console.WriteLine("command " & command & ": format " & Format & If(SendMode, ", send mode", ", receive mode") & If(Twice, ", 2回送信 on", ", 2回送信 off"))
                Write({command})
            ElseIf SendMode Then
                Dim interval As String = ""
                If Twice Then
                    interval = " twice, " & burst(0) & " ms apart"
                    burst.RemoveAt(0)
                End If
                Console.WriteLine("send " & Format & " " & BitConverter.ToString(burst.ToArray()).Replace("-", "") & If(Twice, interval, " once"))
                Write({6})
            Else
                Console.WriteLine("receive mode: ignored " & burst.Count & " bytes")
            End If
        Loop
    End Sub

    Private Sub SendSignal(ByVal fields As String())
        If SendMode OrElse fields.Length < 2 OrElse Not Timings.ContainsKey(fields(0)) Then
            Console.WriteLine(If(SendMode, "send mode: no signal is received", "type: NEC|家製協 HEX [LEADER]"))
            Exit Sub
        End If
        Dim t As Integer() = Timings(fields(0))
        Dim samples As New List(Of Boolean)
        AddRun(samples, True, If(fields.Length > 2, CInt(fields(2)), t(0)))
        AddRun(samples, False, t(1))
        For i As Integer = 0 To fields(1).Length - 2 Step 2
            Dim code As Byte = Convert.ToByte(fields(1).Substring(i, 2), 16)
            For bit As Integer = 0 To 7
                AddRun(samples, True, t(2))
                AddRun(samples, False, If(((code >> bit) And 1) = 1, t(4), t(3)))
            Next
        Next
        AddRun(samples, True, t(2))
        AddRun(samples, False, 60 + (8 - (samples.Count + 60) Mod 8) Mod 8)
        Dim data(samples.Count \ 8 - 1) As Byte
        For i As Integer = 0 To samples.Count - 1
            If samples(i) Then data(i \ 8) = data(i \ 8) Or CByte(128 >> (i Mod 8))
        Next
        Console.WriteLine("signal " & fields(0) & " " & fields(1) & ": " & samples.Count & " samples")
        Write(data)
    End Sub

    Private Sub AddRun(ByVal samples As List(Of Boolean), ByVal mark As Boolean, ByVal length As Integer)
        For i As Integer = 1 To length
            samples.Add(mark)
        Next
    End Sub

    Private Sub Write(ByVal data As Byte())
        SyncLock Link
            Link.Write(data, 0, data.Length)
            Link.Flush()
        End SyncLock
    End Sub
End Module
