' The program as its user runs it, for the tests: Form1 shown, the pseudo-terminal link from
' socat (the shim of tests/run.sh lets SerialPort open it) and the board stand-in on the board's
' end, with the means to press the controls and to wait for what comes back.
Public Class Rig
    Implements IDisposable
    Public Const Port As String = "/dev/ttyUSB9"
    Public Const BoardEnd As String = "/tmp/irboard-test"
    Public ReadOnly Form As Form1
    Public ReadOnly Link As Process
    Public ReadOnly Board As Process
    Private ReadOnly BoardOutput As New Text.StringBuilder

    Public Sub New()
        IO.File.Delete(Port)
        IO.File.Delete(BoardEnd)
        Link = Process.Start("socat", "pty,raw,echo=0,link=" & Port & " pty,raw,echo=0,link=" & BoardEnd)
        Expect(Function() IO.File.Exists(Port) AndAlso IO.File.Exists(BoardEnd), "the link")
        Board = Process.Start(New ProcessStartInfo("mono", "IrBoard.exe " & BoardEnd) With {
            .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True,
            .WorkingDirectory = Application.StartupPath})
        AddHandler Board.OutputDataReceived, Sub(sender, e)
                                                  SyncLock BoardOutput
                                                      BoardOutput.AppendLine(e.Data)
                                                  End SyncLock
                                              End Sub
        Board.BeginOutputReadLine()
        BoardSaid("board on")
        Form = New Form1
        Form.Show()
    End Sub

    ' Pumps the form's messages until the condition holds, and fails when it doesn't in time.
    Public Shared Sub Expect(ByVal condition As Func(Of Boolean), ByVal what As String, Optional ByVal ms As Integer = 3000)
        Dim clock = Diagnostics.Stopwatch.StartNew()
        Do Until condition()
            If clock.ElapsedMilliseconds > ms Then Throw New Exception("not seen: " & what)
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Public Shared Sub Same(ByVal expected As Object, ByVal actual As Object, ByVal what As String)
        If Not Object.Equals(expected, actual) Then Throw New Exception(what & ": expected [" & CStr(expected) & "], got [" & CStr(actual) & "]")
    End Sub

    Public Shared Sub Pause(ByVal ms As Integer)
        Dim clock = Diagnostics.Stopwatch.StartNew()
        Expect(Function() clock.ElapsedMilliseconds >= ms, "time")
    End Sub

    ' Waits until the form takes the next byte as the start of a fresh display (F_CLR1 back at 1).
    Public Sub Rearmed()
        Expect(Function() Form.F_CLR1.Text = "1", "the display re-armed")
    End Sub

    Public Sub BoardSaid(ByVal text As String)
        Expect(Function()
                   SyncLock BoardOutput
                       Return BoardOutput.ToString().Contains(text)
                   End SyncLock
               End Function, "the board saying " & text)
    End Sub

    ' Runs the check while a second port, /dev/ttyUSB8, is listed beside the link's.
    Public Sub WithAnotherPort(ByVal check As Action)
        Process.Start("ln", "-s /dev/null /dev/ttyUSB8").WaitForExit()
        Try
            Expect(Function() Form.ListBox1.Items.Contains("/dev/ttyUSB8"), "the new port")
            check()
        Finally
            IO.File.Delete("/dev/ttyUSB8")
        End Try
    End Sub

    Public Sub Type(ByVal line As String)
        Board.StandardInput.WriteLine(line)
        Board.StandardInput.Flush()
    End Sub

    ' Has the board send a code typed to it, and waits for the hex on the form.
    Public Sub Receive(ByVal line As String, ByVal hex As String)
        Type(line)
        Expect(Function() Form.Tx04.Text = hex, "hex " & hex)
    End Sub

    ' Checks the decoder's displays: the binary, the bit count and the format.
    Public Sub Shows(ByVal binary As String, ByVal bitCount As String, ByVal format As String)
        Same(binary, Form.Tx05.Text, "binary")
        Same(bitCount, Form.L_name1.Text, "bit count")
        Same(format, Form.L_name2.Text, "format")
    End Sub

    ' Picks the link's port in the list, presses the power button, and waits for the board's
    ' answer to the receive-mode command that follows.
    Public Sub Connect()
        Expect(Function() Form.ListBox1.Items.Contains(Port), "the port in the list")
        Form.ListBox1.SelectedItem = Port
        Raise(Form.ListBox1, "OnMouseClick")
        Form.Bt_COM.PerformClick()
        Expect(Function() Form.Bt_M1.BackColor = Color.Lime, "receive mode after connecting")
    End Sub

    ' Presses a button that sends a command, and waits for the board's reply to paint it lime.
    Public Shared Sub Press(ByVal button As Button)
        button.PerformClick()
        Expect(Function() button.BackColor = Color.Lime, button.Text & " answered")
    End Sub

    Public Shared Sub Raise(ByVal control As Control, ByVal handler As String)
        GetType(Control).GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
    End Sub

    ' Runs the action, waits for the message box that it opens (then or later), closes it, and
    ' gives the box's caption and text.
    Public Shared Function Dialog(ByVal action As Action) As String
        Dim seen As String = Nothing
        Dim closer As New Timer With {.Interval = 100}
        AddHandler closer.Tick, Sub()
                                    For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                                        Dim texts = box.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.DeclaredOnly).Select(Function(field) TryCast(field.GetValue(box), String)).Where(Function(text) text IsNot Nothing)
                                        seen = box.Text & ": " & String.Join(" ", texts)
                                        box.Close()
                                    Next
                                End Sub
        closer.Start()
        action()
        Expect(Function() seen IsNot Nothing, "a message box")
        closer.Dispose()
        Return seen
    End Function

    ' Writes a signal as the board samples it: runs of marks and spaces in turn, from a mark, and
    ' waits for the form to start a display with it (F_CLR1 at 2).
    Public Sub Send(ByVal ParamArray runs As Integer())
        Dim bits As New Text.StringBuilder
        For i As Integer = 0 To runs.Length - 1
            bits.Append(If(i Mod 2 = 0, "1"c, "0"c), runs(i))
        Next
        bits.Append("0"c, (8 - bits.Length Mod 8) Mod 8)
        Dim data = Enumerable.Range(0, bits.Length \ 8).Select(Function(k) Convert.ToByte(bits.ToString(k * 8, 8), 2)).ToArray()
        Using writer As New IO.FileStream(BoardEnd, IO.FileMode.Open, IO.FileAccess.Write, IO.FileShare.ReadWrite)
            writer.Write(data, 0, data.Length)
        End Using
        Expect(Function() Form.F_CLR1.Text = "2", "the signal taken")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Close()
        For Each p In {Board, Link}
            If Not p.HasExited Then p.Kill()
            p.WaitForExit()
        Next
    End Sub
End Class
