' The rules that the jobs rest on, each group in one test, with signals written sample by sample
' on the board's end of the link as the board sends them.
Public Class RuleTests
    Public Sub LeaderLengthPicksTheFormat()
        Using rig As New Rig()
            rig.Connect()
            For Each leader In {New With {.Marks = 27, .Format = "*****"}, New With {.Marks = 28, .Format = "家製協"},
                                New With {.Marks = 39, .Format = "家製協"}, New With {.Marks = 40, .Format = "NEC"},
                                New With {.Marks = 94, .Format = "NEC"}, New With {.Marks = 95, .Format = "*****"}}
                ' Each frame is a leader mark, a 45-sample space, one closing mark and a 60-sample
                ' tail, with no data bits; the counts pair each range edge with its neighbour
                ' outside, so 28 to 39 samples read as 家製協, 40 to 94 as NEC, anything else as no
                ' format.
                rig.Send(leader.Marks, 45, 6, 60)
                Rig.Expect(Function() rig.Form.L_name2.Text = "フォーマット： " & leader.Format, leader.Marks & " mark samples: " & leader.Format)
                rig.Rearmed()
            Next
        End Using
    End Sub

    Public Sub SpaceAgainstMarkGivesTheBit()
        Using rig As New Rig()
            rig.Connect()
            ' A space shorter than its mark plus 3 samples is a 0, one as long or longer a 1.
            rig.Send(90, 45, 6, 8, 6, 9, 10, 12, 10, 13, 6, 8, 6, 9, 10, 12, 10, 13, 6, 60)
            ' Arrival order is 0,1,0,1,0,1,0,1; with the first bit least significant that makes
            ' 10101010, which is AA.
            Rig.Expect(Function() rig.Form.Tx04.Text = "AA", "hex AA")
            Rig.Same("01010101 ", rig.Form.Tx05.Text, "bits")
        End Using
    End Sub

    Public Sub FrameEndingInAPartFilledByte()
        Using rig As New Rig()
            rig.Connect()
            rig.Send(90, 45, 6, 17, 6, 17, 6, 17, 6, 17, 6, 17, 6, 17, 6, 17, 6, 17, 6, 6, 6, 17, 6, 60)
            Rig.Expect(Function() rig.Form.L_name1.Text = "ビット数: 10", "10 bits")
            ' Ten bits fill one byte and two bits of the next; the binary shows the two as a short
            ' group, and with no whole last byte the hex gives up, in red.
            Rig.Same("11111111 01 ", rig.Form.Tx05.Text, "bits")
            Rig.Same("16進数に変換できませんでした", rig.Form.Tx04.Text, "hex")
            Rig.Same(Color.Red, rig.Form.Tx04.ForeColor, "hex colour")
        End Using
    End Sub

    Public Sub BurstAfterTheRearmStartsAFreshDisplay()
        Using rig As New Rig()
            rig.Connect()
            rig.Receive("NEC 01", "01")
            rig.Type("NEC 02")
            ' The second code arrives while the form still treats bursts as one display, so the
            ' hex keeps showing only the first.
            Rig.Pause(200)
            Rig.Same("01", rig.Form.Tx04.Text, "hex of a burst inside 0.5 s")
            Rig.Pause(400)
            rig.Receive("NEC 02", "02")
            Rig.Same(New String("1"c, 90) & New String("0"c, 45), rig.Form.Tx02.Lines(0), "the fresh display's first line")
        End Using
    End Sub

    Public Sub PortListKeepsThePickUntilAPortComesOrGoes()
        Using rig As New Rig()
            Rig.Expect(Function() rig.Form.ListBox1.Items.Contains(Rig.Port), "the port in the list")
            rig.Form.ListBox1.SelectedItem = Rig.Port
            ' The pick survives 1100 ms while the set of ports stays the same, and a new port
            ' clears it.
            Rig.Pause(1100)
            Rig.Same(Rig.Port, rig.Form.ListBox1.SelectedItem, "the pick after two ticks")
            rig.WithAnotherPort(Sub() Rig.Same(-1, rig.Form.ListBox1.SelectedIndex, "the pick after a new port"))
        End Using
    End Sub
End Class
