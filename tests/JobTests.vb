' One test a job, through Form1 as the program joins it, with the board stand-in over the link.
Public Class JobTests
    ''' <summary>
    ''' The colour the checks below expect on a button that is neither chosen nor sending;
    ''' Color.Lime marks the chosen or sending one.
    ''' </summary>
    Private ReadOnly Grey As Color = Color.FromArgb(235, 235, 235)

    Public Sub StartShowsThePowerPictureAndThePorts()
        Using rig As New Rig()
            Rig.Same(True, rig.Form.Bt_COM.Image IsNot Nothing, "power picture")
            Rig.Expect(Function() rig.Form.ListBox1.Items.Cast(Of String)().SequenceEqual(IO.Ports.SerialPort.GetPortNames()), "the ports present, listed")
        End Using
    End Sub

    Public Sub PowerButtonConnectsAndDisconnects()
        Using rig As New Rig()
            ' Dialog joins the box's caption and its string fields with a colon, so the expected
            ' text is the caption, then the message.
            Rig.Same("COMポートエラー: 接続先がありません", Rig.Dialog(Sub() rig.Form.Bt_COM.PerformClick()), "no port picked")
            Rig.Same(False, rig.Form.SerialPort1.IsOpen, "port open with no port picked")
            rig.Connect()
            ' The board prints this line only on answering the lone byte 250, so connecting also
            ' put the board in receive mode.
            rig.BoardSaid("command 250: format NEC, receive mode")
            Rig.Same(Rig.Port & " で通信中", rig.Form.Tx_Com1.Text, "status")
            rig.Form.Bt_COM.PerformClick()
            Rig.Same(False, rig.Form.SerialPort1.IsOpen, "port open after power off")
            Rig.Same("", rig.Form.Tx_Com1.Text, "status after power off")
        End Using
    End Sub

    Public Sub ReceivedSignalsAreDecoded()
        Using rig As New Rig()
            rig.Connect()
            ' The board sends each byte least significant bit first, so 0x20 arrives as
            ' 0,0,0,0,0,1,0,0; the form shows bits in arrival order, hence 00000100, and rebuilds
            ' the hex as 20.
            rig.Receive("NEC 20DF10EF", "20DF10EF")
            rig.Shows("00000100 11111011 00001000 11110111 ", "ビット数: 32", "フォーマット： NEC")
            rig.Rearmed()
            rig.Receive("家製協 400401000A0B", "400401000A0B")
            rig.Shows("00000010 00100000 10000000 00000000 01010000 " & Environment.NewLine & "11010000 ", "ビット数: 48", "フォーマット： 家製協")
            rig.Rearmed()
            ' A leader mark of 120 samples fits neither format's range, so no format is named and
            ' both conversions fail.
            rig.Receive("NEC 20DF10EF 120", "16進数に変換できませんでした")
            rig.Shows("2進数に変換できませんでした", "ビット数: **", "フォーマット： *****")
        End Using
    End Sub

    Public Sub ClearEmptiesTheDisplays()
        Using rig As New Rig()
            rig.Connect()
            rig.Receive("NEC 20DF10EF", "20DF10EF")
            rig.Form.Bt_CLR1.PerformClick()
            Rig.Same("", rig.Form.Tx02.Text & rig.Form.Tx04.Text, "samples and hex")
            rig.Shows("", "ビット数: ", "フォーマット：")
        End Using
    End Sub

    Public Sub LayoutsAAndB()
        Using rig As New Rig()
            rig.Connect()
            rig.Receive("NEC 20DF10EF", "20DF10EF")
            Rig.Same(New String("1"c, 90) & New String("0"c, 45), rig.Form.Tx02.Lines(0), "A: the leader's line")
            Rig.Same("111111000000", rig.Form.Tx02.Lines(1), "A: a line a mark")
            rig.Form.Bt_B.PerformClick()
            Rig.Same(Color.White, rig.Form.Bt_A.BackColor, "A after B is chosen")
            Rig.Same(Color.Lime, rig.Form.Bt_B.BackColor, "B chosen")
            rig.Rearmed()
            rig.Receive("NEC 00FF", "00FF")
            Dim tens = String.Join(" ", Enumerable.Repeat(New String("1"c, 10), 4))
            Rig.Same(tens & " " & New String("1"c, 10), rig.Form.Tx02.Lines(0), "B: fifty a line")
            Rig.Same(tens & " " & New String("0"c, 10), rig.Form.Tx02.Lines(1), "B: in tens")
        End Using
    End Sub

    Public Sub ModeButtonsAwaitTheBoardsReply()
        Using rig As New Rig()
            rig.Connect()
            Rig.Press(rig.Form.Bt_M0)
            ' Press waits for the board's echo to paint M0 lime; by then the receive-mode button
            ' has gone grey.
            Rig.Same(Grey, rig.Form.Bt_M1.BackColor, "receive mode button")
            rig.BoardSaid("command 240: format NEC, send mode")
            Rig.Press(rig.Form.Bt_M1)
            Rig.Same(Grey, rig.Form.Bt_M0.BackColor, "send mode button")
            rig.Board.Kill()
            rig.Board.WaitForExit()
            ' With the board process gone, socat still holds the link, so the command goes out but
            ' no echo returns within Dialog's 3000 ms wait, and the form reports it.
            Rig.Same("基板接続エラー: 基板から応答がありません", Rig.Dialog(Sub() rig.Form.Bt_M0.PerformClick()), "no reply")
            Rig.Same(False, rig.Form.SerialPort1.IsOpen, "port open after no reply")
            Rig.Same(Grey, rig.Form.Bt_M0.BackColor, "send mode button after no reply")
        End Using
    End Sub

    Public Sub FormatSelection()
        Using rig As New Rig()
            rig.Connect()
            Rig.Press(rig.Form.Bt_SetN)
            Rig.Press(rig.Form.Bt_SetK)
            Rig.Same(Grey, rig.Form.Bt_SetN.BackColor, "NEC button")
            rig.BoardSaid("command 20: format 家製協")
        End Using
    End Sub

    Public Sub SendTwiceOnAndOff()
        Using rig As New Rig()
            rig.Connect()
            Rig.Press(rig.Form.Bt_M0)
            Rig.Press(rig.Form.Bt_SetN)
            rig.Form.Bt_C2.PerformClick()
            Rig.Expect(Function() rig.Form.Bt_C2.Text = "ON" AndAlso rig.Form.Bt_C2.BackColor = Color.Lime, "2回送信 on")
            ' While 2回送信 is on, the board reads a burst's first byte as the gap in ms, which is
            ' how it can print 45 ms apart.
            rig.Form.Tx_C2.Text = "45"
            rig.Form.Tx_ch1.Text = "20DF"
            ' Channel buttons act on mouse down, so Raise calls the protected OnMouseDown through
            ' reflection.
            Rig.Raise(rig.Form.Bt_ch1, "OnMouseDown")
            rig.BoardSaid("send NEC 20DF twice, 45 ms apart")
            Rig.Expect(Function() rig.Form.Bt_ch1.BackColor = Grey, "reply 6")
            rig.Form.Bt_C2.PerformClick()
            Rig.Expect(Function() rig.Form.Bt_C2.Text = "OFF" AndAlso rig.Form.Bt_C2.BackColor = Grey, "2回送信 off")
            rig.BoardSaid("2回送信 off")
        End Using
    End Sub

    Public Sub ChannelSendsItsCode()
        Using rig As New Rig()
            ' Before connecting, with no format chosen, the format error comes rather than the
            ' closed-port one.
            Rig.Same("エラー: フォーマットを選択して下さい", Rig.Dialog(Sub() Rig.Raise(rig.Form.Bt_ch3, "OnMouseDown")), "no format")
            rig.Connect()
            Rig.Press(rig.Form.Bt_SetN)
            rig.Form.Tx_ch3.Text = "20DF10EF"
            rig.Form.Tx_ch8.Text = "0102"
            Rig.Raise(rig.Form.Bt_ch3, "OnMouseDown")
            Rig.Same(False, rig.Form.Bt_ch3.BackColor = Color.Lime, "sent in receive mode")
            Rig.Press(rig.Form.Bt_M0)
            Rig.Raise(rig.Form.Bt_ch2, "OnMouseDown")
            Rig.Same(False, rig.Form.Bt_ch2.BackColor = Color.Lime, "sent an empty code")
            Rig.Raise(rig.Form.Bt_ch3, "OnMouseDown")
            Rig.Same(Color.Lime, rig.Form.Bt_ch3.BackColor, "sending")
            Rig.Raise(rig.Form.Bt_ch8, "OnMouseDown")
            ' While channel 3 waits for reply 6, another channel's press is refused, so one code
            ' is in flight at a time.
            Rig.Same(False, rig.Form.Bt_ch8.BackColor = Color.Lime, "sent before reply 6")
            rig.BoardSaid("send NEC 20DF10EF once")
            Rig.Expect(Function() rig.Form.Bt_ch3.BackColor = Grey, "reply 6")
            Rig.Raise(rig.Form.Bt_ch8, "OnMouseDown")
            rig.BoardSaid("send NEC 0102 once")
            Rig.Expect(Function() rig.Form.Bt_ch8.BackColor = Grey, "reply 6 to 0102")
            ' A code that does not go out shows an error and releases the channels, as reply 6 would.
            rig.Form.Tx_ch4.Text = "20DF1"
            Rig.Same(True, Rig.Dialog(Sub() Rig.Raise(rig.Form.Bt_ch4, "OnMouseDown")).StartsWith("エラー: "), "an odd digit count")
            ' Killing socat as well removes the pseudo-terminal, so the next write through the
            ' still-open port fails.
            For Each p In {rig.Board, rig.Link}
                p.Kill()
                p.WaitForExit()
            Next
            Rig.Same(True, Rig.Dialog(Sub() Rig.Raise(rig.Form.Bt_ch8, "OnMouseDown")).StartsWith("エラー: "), "a write to a gone device")
            rig.Form.Bt_COM.PerformClick()
            Rig.Same("エラー: 接続先がありません", Rig.Dialog(Sub() Rig.Raise(rig.Form.Bt_ch8, "OnMouseDown")), "a closed port")
            Rig.Same("0", rig.Form.Bt_F1.Text, "channels released")
        End Using
    End Sub

    Public Sub VanishedPortDisconnects()
        Using rig As New Rig()
            rig.Connect()
            rig.WithAnotherPort(Sub() Rig.Same(Rig.Port & " で通信中", rig.Form.Tx_Com1.Text, "status after another port came"))
            ' Deleting the link's path must be noticed with no press at all.
            IO.File.Delete(Rig.Port)
            Rig.Expect(Function() rig.Form.Tx_Com1.Text = "", "automatic disconnect")
            Rig.Same(False, rig.Form.SerialPort1.IsOpen, "port open after it went")
            Rig.Same(False, rig.Form.ListBox1.Items.Contains(Rig.Port), "port listed")
        End Using
    End Sub
End Class
