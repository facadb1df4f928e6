''' <summary>
''' Serial-port tool that lists COM ports, opens the chosen one at 19200 baud, sends one-byte
''' setting commands or hex code strings, and decodes incoming bytes as a stream of bits. Received
''' bytes arrive on the port's worker thread and are handed one at a time to the UI thread. There,
''' either a pending command's reply is matched, or each byte is split into eight bits, most
''' significant first, for display and pulse-length decoding. The decoder is a state machine that
''' measures runs of 1s and 0s, picks a format from the length of the first 1-run, turns each
''' 1-run/0-run pair into a 0 or 1 and emits hex bytes. All state, counters and flags live in the
''' Text of labels and text boxes and are converted implicitly on each read. A capture is therefore
''' reset through CLR_1, and a command must set Mo_01 and start Mood_T1 before its reply can be
''' recognised.
''' </summary>
Public Class Form1

    Private DData(300) As Integer

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lb_com1 holds the port count seen on the last poll; starting it at 0 means the first
        ' tick that finds any port fills ListBox1.
        Lb_com1.Text = 0
        Lb_com2.Text = 0
        Lb_com3.Text = 0
        Lb_com4a.Text = 0
        Lb_com4b.Text = 0
        ' Image.FromFile needs images/Pow_off.gif under the startup folder. A missing file throws
        ' during load.
        Bt_COM.Image = Image.FromFile(Application.StartupPath & "/images/Pow_off.gif")    'PowerOFF.gif
        ' OK_01 = 1 lets A_Block1 pass each bit on to the A_Block2 decoder instead of the Cnt2_*
        ' run measurement.
        OK_01.Text = 1
        OK_02.Text = 1
        OK_02cnt.Text = 0
        ' F_CLR1 = 1 makes the first received byte wipe the display and open a new capture window
        ' before it is decoded.
        F_CLR1.Text = 1
        Cnt_T1.Text = 0
        ' CLR_1 resets the decoder labels; Bt_color1 and Bt_color2 grey the setting and mode
        ' buttons until a device reply turns one green.
        CLR_1()
        Bt_color1()
        Bt_color2()
        ' Mo_04 = 0 decodes incoming bits, Mo_C2 = 0 makes the next Bt_C2 press send 30, Bt_F1 = 0
        ' leaves channel buttons unlocked, and F_Format = 0 blocks channel buttons until a format
        ' button is pressed.
        Mo_04.Text = 0
        Mo_C2.Text = 0
        Bt_F1.Text = 0
        Bt_F2.Text = 0
        F_Format.Text = 0
        ' Bt_A's colour is the display-mode flag read by A_Block1: Lime breaks lines at each 1
        ' that follows 0s, any other colour prints fixed groups of ten bits.
        Bt_A.BackColor = Color.Lime
        Bt_B.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Polls port names on each tick and refreshes ListBox1 only when the count changes. It closes
    ''' the open port when that port's name has vanished, with Lb_com1 carrying the previous count
    ''' between ticks.
    ''' </summary>
    Private Sub Com_T1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Com_T1.Tick
        Dim str(30) As String
        Dim i As Integer
        Dim temp As Integer
        Dim p As String
        Dim k As Integer
        i = 0
        temp = Lb_com1.Text
        For Each p In My.Computer.Ports.SerialPortNames
            ' Lb_com2 only relays each name into str; after the loop it holds the last port
            ' listed.
            Lb_com2.Text = p
            str(i) = Lb_com2.Text
            i = i + 1
        Next
        Lb_com1.Text = i

        ' Only the number of ports is compared, so replacing one port by another within a single
        ' tick leaves the list and the open connection as they are.
        If temp = i Then
            '何もしない
        ElseIf i = 0 Then                                                'COM接続が0の時
            ListBox1.Items.Clear()
        Else
            ListBox1.Items.Clear()
            For k = 0 To i - 1
                ListBox1.Items.Add(str(k))                                   'ポートグループ作成
            Next
        End If
        ' Lb_com4a = 1 marks a port opened by Bt_COM and Lb_com3 holds its name. Example: COM3
        ' open, list drops from 2 ports to 1 without COM3, so Lb_com4b becomes 1 and the block
        ' below closes the port on this same tick.
        If temp <> i And Lb_com4a.Text = 1 Then
            If Array.IndexOf(str, Lb_com3.Text) >= 0 Then
                '何もしない
            Else
                Lb_com4b.Text = 1                                         '選択ポート位置にない
            End If
        End If
        '自動切断
        If Lb_com4b.Text = 1 Then
            ' The flags are cleared before Close, so a Close that throws still leaves the form in
            ' the disconnected state.
            Lb_com4b.Text = 0
            Bt_COM.Image = Image.FromFile(Application.StartupPath & "/images/Pow_off.gif")    'PowerOFF.gif
            Lb_com4a.Text = 0
            Try
                SerialPort1.Close()      'ポートを閉じる
            Catch ex As Exception
                MessageBox.Show(ex.Message, "エラー")
            End Try
            Tx_Com1.Text = ""
        End If
    End Sub

    Private Sub ListBox1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseClick
        ' ListBox1.Text is the selected port name; Bt_COM_Click opens this name and Com_T1_Tick
        ' looks for it among the current ports.
        Lb_com3.Text = ListBox1.Text                                           '選択位置を見る
    End Sub

    'COM ON-OFFボタン
    Private Sub Bt_COM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_COM.Click
        ' With nothing selected the click only resets the image and closes the port, so this path
        ' cannot open a connection.
        If ListBox1.SelectedIndex = -1 Then
            MsgBox("接続先がありません", vbOKOnly, "COMポートエラー")
            Bt_COM.Image = Image.FromFile(Application.StartupPath & "/images/Pow_off.gif")   'powerOFF.gif
            SerialPort1.Close()
            Exit Sub
        End If

        If SerialPort1.IsOpen = False Then
            With SerialPort1
                ' The port name comes from Lb_com3, set by a mouse click on the list, not from
                ' SelectedIndex; the string "19200" is converted implicitly to the baud rate.
                .PortName = Lb_com3.Text
                .BaudRate = "19200"
                .Parity = IO.Ports.Parity.None      'パリティなし
            End With
            Try
                SerialPort1.Open()       'ポートを開く
                Bt_COM.Image = Image.FromFile(Application.StartupPath & "/images/Pow_on.gif")       'powerON.gif
                Tx_Com1.Text = Lb_com3.Text & " で通信中"
                ' Lb_com4a = 1 arms the vanished-port check in Com_T1_Tick; Mood_T2 with Mo_T2
                ' reset to 0 sends the 250 setting five ticks later.
                Lb_com4a.Text = 1
                Bt_color1()
                Bt_color2()
                Mo_T2.Text = 0
                Mood_T2.Enabled = True
            Catch ex As Exception
                MessageBox.Show(ex.Message, "エラー")
                Bt_COM.Image = Image.FromFile(Application.StartupPath & "/images/Pow_off.gif")   'powerOFF.gif
                Exit Sub
            End Try
        ElseIf SerialPort1.IsOpen = True Then
            ' The image flips to off before Close, so it shows off even when Close throws.
            Bt_COM.Image = Image.FromFile(Application.StartupPath & "/images/Pow_off.gif")   'powerOFF.gif
            Try
                SerialPort1.Close()      'ポートを閉じる        powerOFF.gif
                Tx_Com1.Text = ""
                Bt_color1()
                Bt_color2()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "エラー")
            End Try
        End If
    End Sub

    '通信受信データ処理
    Private Sub SerialPort1_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        ' SerialPort raises DataReceived on a worker thread, so controls are touched only through
        ' Me.Invoke.
        Dim addtext2 As MyDelegate
        Dim iuke As Integer
        Dim dbuff As Byte()
        Dim j As Integer
        addtext2 = AddressOf AddTextHex2

        ' BytesToRead is sampled once; when it is 0, ReDim gives an empty array and no byte is
        ' posted, and bytes arriving after the sample stay buffered for a later read.
        iuke = SerialPort1.BytesToRead                           '受信バッファ内データサイズ
        ReDim dbuff(iuke - 1)                                    '読み取り用バッファのサイズ指定
        Try
            SerialPort1.Read(dbuff, 0, iuke)                     '同期的読み取り
            For j = 0 To dbuff.Length - 1
                ' Invoke waits for the UI thread, so bytes reach AddTextHex2 one at a time and in
                ' received order; each Byte is widened to Integer for MyDelegate.
                Me.Invoke(addtext2, dbuff(j))                    'クロスデータドレッディング
            Next
        Catch ex As Exception                                    '例外処理追加 通信中にポート切断された場合の
            Dim aerror As MyDelegate2
            ' TXeroor has an empty body, so a read failure ends here with no message and no change
            ' of state.
            aerror = AddressOf TXeroor                           '引数を持たないサブルーチンへ
            Me.Invoke(aerror)
        End Try
    End Sub
    Delegate Sub MyDelegate2()
    Sub TXeroor()                                                '引数を持たないサブルーチン
    End Sub

    ''' <summary>
    ''' Signature used to carry one received byte to the UI thread through Me.Invoke.
    ''' </summary>
    Delegate Sub MyDelegate(ByVal intData As Integer)            'データ受信処理デリゲート
    ''' <summary>
    ''' Routes one received byte: while Mo_01 is "1" a command reply is awaited and the byte is
    ''' checked against reply codes; otherwise it is decoded bit by bit unless Mo_04 is 1.
    ''' </summary>
    Private Sub AddTextHex2(ByVal ivalue As Integer)             '実際に値を入れるsub
        Dim value0 As Byte
        Dim value As Integer
        Dim str1 As String
        ' The only caller passes a received Byte, so this narrowing stays in range.
        value0 = ivalue
        ' Mo_01 is compared as text here; "1" matches what the numeric assignment Mo_01.Text = 1
        ' produces elsewhere.
        If Mo_01.Text = "1" Then
            Mo_02.Text = value0                                  '受信データ(10進数)をMo_02へ。
            ボタン処理()
            Mood処理1()
        Else
            ' F_CLR1 = 1 means the previous capture window has ended: the display is wiped, Timer1
            ' restarts its ten-tick window, and F_CLR1 = 2 keeps later bytes in the same capture.
            If F_CLR1.Text = 1 Then
                L_name1.Text = "ビット数: "                     ' "ビット数"へ
                Cnt_T1.Text = 0
                Timer1.Enabled = True
                CLR_1()
                F_CLR1.Text = 2
            End If
            ' Mo_04 = 1, set by Bt_M0, drops received bytes without decoding them.
            If Mo_04.Text = 1 Then
            Else
                value = value0                                   '変換
                ' Convert.ToString yields binary digits that pass through an Integer and back to
                ' text; leading zeros are lost and restored by PadLeft. Example: 5 → "101" → 101 →
                ' "00000101".
                value = Convert.ToString(value, 2)               'value値を2進数に変換
                str1 = CStr(value)                               '一度文字列に代入
                str1 = str1.PadLeft(8, "0")                      '先頭を0で埋める
                Data01.Text = str1

                Henkan02()                                       'value0 は変換(Henkan)でA系かB系かの調整を行いD_Block1に送る
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reply 6 ends a code send. Bt_F2 says which channel button to grey. Clearing Bt_F1 unlocks
    ''' all channel buttons, which stay locked until a 6 arrives or コード送信 fails.
    ''' </summary>
    Private Sub ボタン処理()
        Dim moodd1 As Byte
        moodd1 = Mo_02.Text
        ' Any byte other than 6 leaves the send lock in place; Mood処理1, called next, may still
        ' match it as a setting reply.
        If moodd1 = 6 Then
            If Bt_F2.Text = 1 Then
                Bt_ch1.BackColor = Color.FromArgb(235, 235, 235)
                Mo_01.Text = 0
                Bt_F1.Text = 0
            ElseIf Bt_F2.Text = 2 Then
                Bt_ch2.BackColor = Color.FromArgb(235, 235, 235)
                Mo_01.Text = 0
                Bt_F1.Text = 0
            ElseIf Bt_F2.Text = 3 Then
                Bt_ch3.BackColor = Color.FromArgb(235, 235, 235)
                Mo_01.Text = 0
                Bt_F1.Text = 0
            ElseIf Bt_F2.Text = 4 Then
                Bt_ch4.BackColor = Color.FromArgb(235, 235, 235)
                Mo_01.Text = 0
                Bt_F1.Text = 0
            ElseIf Bt_F2.Text = 5 Then
                Bt_ch5.BackColor = Color.FromArgb(235, 235, 235)
                Mo_01.Text = 0
                Bt_F1.Text = 0
            ElseIf Bt_F2.Text = 6 Then
                Bt_ch6.BackColor = Color.FromArgb(235, 235, 235)
                Mo_01.Text = 0
                Bt_F1.Text = 0
            ElseIf Bt_F2.Text = 7 Then
                Bt_ch7.BackColor = Color.FromArgb(235, 235, 235)
                Mo_01.Text = 0
                Bt_F1.Text = 0
            ElseIf Bt_F2.Text = 8 Then
                Bt_ch8.BackColor = Color.FromArgb(235, 235, 235)
                Mo_01.Text = 0
                Bt_F1.Text = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Matches the byte against the six codes that 設定送信 sends (10, 20, 240, 250, 30, 31). A match
    ''' stops the Mood_T1 timeout, leaves reply-wait mode and marks the matching button; any other
    ''' value keeps waiting until Mood_T1 gives up.
    ''' </summary>
    Private Sub Mood処理1()
        Dim moodd1 As Byte
        moodd1 = Mo_02.Text
        If moodd1 = 10 Then                                                                          'データ初期設定NECよりの返信
            Mood_T1.Enabled = False
            Mo_01.Text = 0
            Bt_SetN.BackColor = Color.Lime
        ElseIf moodd1 = 20 Then                                                                          'データ初期設定家製協よりの返信
            Mood_T1.Enabled = False
            Mo_01.Text = 0
            Bt_SetK.BackColor = Color.Lime
        ElseIf moodd1 = 240 Then                                                                         '送信モードよりの返信
            Mood_T1.Enabled = False
            Mo_01.Text = 0
            Bt_M0.BackColor = Color.Lime
        ElseIf moodd1 = 250 Then                                                                         '受信モードよりの返信
            Mood_T1.Enabled = False
            Mo_01.Text = 0
            Bt_M1.BackColor = Color.Lime

        ElseIf moodd1 = 30 Then                                                                          '投光器ON設定の時
            Mood_T1.Enabled = False
            Mo_01.Text = 0
            ' The button text follows the reply, while Mo_C2 was already flipped in Bt_C2_Click
            ' when the command went out.
            Bt_C2.Text = "ON"
            Bt_C2.BackColor = Color.Lime
        ElseIf moodd1 = 31 Then                                                                         '投光器OFF設定の時
            Mood_T1.Enabled = False
            Mo_01.Text = 0
            Bt_C2.Text = "OFF"
            Bt_C2.BackColor = Color.FromArgb(235, 235, 235)
        End If
    End Sub

    ''' <summary>
    ''' Feeds Data01's eight characters to A_Block1 one at a time, most significant bit first, with
    ''' L_Hen02_1 as the hand-off; A_Block1 and A_Block2 both read the current bit from that label.
    ''' </summary>
    Private Sub Henkan02()
        Dim value1 As String
        Dim value2 As Byte
        Dim i As Integer
        value1 = Data01.Text
        value2 = 0
        For i = 0 To 7
            If i = 0 Then
                ' Each character "0" or "1" becomes Byte 0 or 1 and is written back as text.
                value2 = value1.Substring(0, 1)
                L_Hen02_1.Text = value2
                A_Block1()
            ElseIf i = 1 Then
                value2 = value1.Substring(1, 1)
                L_Hen02_1.Text = value2
                A_Block1()
            ElseIf i = 2 Then
                value2 = value1.Substring(2, 1)
                L_Hen02_1.Text = value2
                A_Block1()
            ElseIf i = 3 Then
                value2 = value1.Substring(3, 1)
                L_Hen02_1.Text = value2
                A_Block1()
            ElseIf i = 4 Then
                value2 = value1.Substring(4, 1)
                L_Hen02_1.Text = value2
                A_Block1()
            ElseIf i = 5 Then
                value2 = value1.Substring(5, 1)
                L_Hen02_1.Text = value2
                A_Block1()
            ElseIf i = 6 Then
                value2 = value1.Substring(6, 1)
                L_Hen02_1.Text = value2
                A_Block1()
            ElseIf i = 7 Then
                value2 = value1.Substring(7, 1)
                L_Hen02_1.Text = value2
                A_Block1()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Per-bit display and run counting, then dispatch: OK_01 = 1 sends the bit to the A_Block2
    ''' decoder, OK_01 = 0 only measures one 0-run and the following 1-run in Cnt2_*.
    ''' </summary>
    Private Sub A_Block1()
        Dim mon1 As Byte
        mon1 = L_Hen02_1.Text                                                 '0か1を探す
        Dim bit0 As Integer
        Dim bit1 As Integer
        bit0 = L_Bit0.Text                                                        'bit数のカウント
        bit1 = L_Bit1.Text
        Dim bb As Integer
        Dim count01 As Byte
        Dim count2a As Integer
        Dim count2b As Integer
        ' In Lime mode, Lb_Bunri1 = 0 marks that the last bit was 0, and the next 1 starts a new
        ' line. Example after CLR_1: bits 1,0,0,1,1 print "100", a line break, then "11".
        If Bt_A.BackColor = Color.Lime Then                                     'Bit区分ON
            ' Lb_Bunri3 = 0 suppresses this display; CLR_1 sets it back to 1.
            If Lb_Bunri3.Text = 0 Then                                              'Bit区分スルー
                ' 何もしない
            Else
                If mon1 = 0 Then
                    If Lb_Bunri1.Text = 1 Then
                        Lb_Bunri1.Text = 0
                    End If
                    ' Lb_Bunri2 counts the current run of 0s and is reset by each 1.
                    bb = Lb_Bunri2.Text
                    bb = bb + 1
                    Lb_Bunri2.Text = bb
                ElseIf mon1 = 1 Then
                    Lb_Bunri2.Text = 0
                    If Lb_Bunri1.Text = 0 Then
                        Lb_Bunri1.Text = 1
                        Tx02.AppendText(Environment.NewLine)
                    End If
                End If
                If Lb_Bunri3.Text = 1 Then
                    Tx02.AppendText(L_Hen02_1.Text)
                End If
            End If
        Else
            '改行
            If L_AB1_0.Text = 10 Then                                             '最大行まで行ったら次の行へ
                ' L_AB1_0 counts bits in the current group and L_AB1_1 counts groups on the line.
                ' The 11th bit resets the count and adds a space; when the fifth group closes, no
                ' space is added and the check below starts a new line, giving five groups of ten
                ' per line.
                L_AB1_0.Text = 0
                count01 = L_AB1_1.Text
                count01 = count01 + 1
                L_AB1_1.Text = count01
                If L_AB1_1.Text = 5 Then
                Else
                    Tx02.AppendText(" ")
                End If
            End If
            If L_AB1_1.Text = 5 Then                                              '50音毎の改行処理（ブロック区分選択で）
                Tx02.AppendText(Environment.NewLine)
                L_AB1_1.Text = 0
            End If
            'データ追加
            Tx02.AppendText(L_Hen02_1.Text)
            count01 = L_AB1_0.Text
            count01 = count01 + 1
            L_AB1_0.Text = count01
        End If
        '0と1のカウント
        If mon1 = 0 Then
            ' L_Bit0 and L_Bit1 hold run lengths rather than totals, because A_Block2 resets them
            ' at each bit boundary; A_Block2 reads them after the current bit has been counted
            ' here.
            bit0 = bit0 + 1
        ElseIf mon1 = 1 Then
            bit1 = bit1 + 1
        End If
        L_Bit0.Text = bit0
        L_Bit1.Text = bit1
        'メイン処理
        If OK_01.Text = 1 Then
            A_Block2()
        ElseIf OK_01.Text = 0 Then
            '0と1混ざりチェック
            If mon1 = 0 Then
                ' Cnt2_F goes from 0 to 1 at the first 0, with Cnt2_1 starting at 51, and counts
                ' further 0s in Cnt2_1. It moves to 2 at the first 1 while counting 1s in Cnt2_2,
                ' and stops at 3 on the next 0; A_Block2 zeroes these when it sets OK_01 to 0.
                If Cnt2_F.Text = 0 Then
                    count2a = 51
                    Cnt2_F.Text = 1
                    Cnt2_1.Text = count2a
                ElseIf Cnt2_F.Text = 1 Then
                    count2a = Cnt2_1.Text
                    count2a = count2a + 1
                    Cnt2_1.Text = count2a
                ElseIf Cnt2_F.Text = 2 Then
                    Cnt2_F.Text = 3
                End If
            Else
                If mon1 = 1 Then
                    If Cnt2_F.Text = 1 Then
                        count2a = Cnt2_2.Text
                        count2a = count2a + 1
                        Cnt2_2.Text = count2a
                        Cnt2_F.Text = 2
                    ElseIf Cnt2_F.Text = 2 Then
                        count2b = Cnt2_2.Text
                        count2b = count2b + 1
                        Cnt2_2.Text = count2b
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Decoder state machine kept in L_AB2_0: 0 looks for the end of the leading 1-run and picks a
    ''' format from its length, and 5 reports failure. 1 waits for the following 0-run to end, and 2
    ''' decodes each 1-run plus 0-run pair into one bit.
    ''' </summary>
    Private Sub A_Block2()
        Dim mon2 As Byte                                                          'フォーマット種類
        Dim bit As Byte                                                           '0か1を探す
        Dim bit0 As Integer
        Dim bit1 As Integer
        mon2 = L_AB2_0.Text
        bit = L_Hen02_1.Text
        bit0 = L_Bit0.Text
        bit1 = L_Bit1.Text

        If mon2 = 0 Then                                                          'フォーマット分別
            If bit = 0 Then                                                           'bit0か1かリードの分別
                ' bit1 is every 1 counted since CLR_1: under 28, or 95 and over, fails; 28–39 and
                ' 40–94 select the two format labels. Example: 32 ones then a 0 → state 1 with the
                ' first label; a first bit of 0 gives bit1 = 0 and fails.
                If bit1 < 40 Then
                    If bit1 < 28 Then
                        mon2 = 5
                    Else
                        mon2 = 1
                        L_name2.Text = "フォーマット： 家製協"
                    End If
                ElseIf bit1 < 95 Then
                    mon2 = 1
                    L_name2.Text = "フォーマット： NEC"
                Else
                    mon2 = 5
                End If
            End If
        ElseIf mon2 = 5 Then
            ' State 5 is only left through CLR_1; the failure texts are rewritten on every later
            ' bit.
            L_name2.Text = "フォーマット： *****"
            L_name1.Text = "ビット数: **"
            Tx05.ForeColor = Color.Red
            Tx05.Text = "2進数に変換できませんでした"
            Tx04.ForeColor = Color.Red
            Tx04.Text = "16進数に変換できませんでした"
        ElseIf mon2 = 1 Then                                                          'フォーマット別の処理
            ' The first 1 after the leader's 0-run starts the first data mark, so the counters
            ' restart with that 1 already counted.
            If bit = 1 Then
                mon2 = 2
                L_Bit0.Text = 0
                L_Bit1.Text = 1
            End If
        ElseIf mon2 = 2 Then
            ' Sub-state L_AB2_1 is "F" while a mark's 1s are counted and "R" from its first 0
            ' while the following 0s are counted.
            If L_AB2_1.Text = "F" Then                                                '---- 種類FIRSTからRに
                If bit = 0 Then
                    L_AB2_1.Text = "R"
                End If
            ElseIf L_AB2_1.Text = "R" Then                                             '種類R
                ' A 0-run longer than 50 ends decoding: OK_01 = 0 stops further A_Block2 calls and
                ' sends A_Block1 to the Cnt2_* measurement. Any partly filled byte is shown in
                ' binary only.
                If bit0 > 50 Then                                                       '不定コードの場合
                    OK_01.Text = 0
                    Cnt2_F.Text = 0
                    Cnt2_1.Text = 0
                    Cnt2_2.Text = 0
                    Cnt2_3.Text = 0

                    Dim Fo_bit01 As String
                    Fo_bit01 = L_AB2_3.Text                                             'ビット数
                    L_name1.Text = "ビット数: " & Fo_bit01
                    Dim ab As Byte
                    ab = L_AB2_2.Text
                    If ab >= 1 Then
                        Dim bits1 As String
                        bits1 = Tx03.Text
                        Tx05.AppendText(bits1 & " ")
                        Tx04.ForeColor = Color.Red
                        Tx04.Text = "16進数に変換できませんでした"
                    End If
                End If
                If bit = 1 Then
                    ' When the next 1 arrives, bit1 is the mark length plus this new 1 and bit0 is
                    ' the space length; mark + 3 greater than space gives 0, otherwise 1. Example:
                    ' mark 8, space 8 → 11 > 8 → "0"; mark 8, space 24 → 11 ≤ 24 → "1".
                    bit1 = bit1 + 2                                                         '0と1の区別？
                    If bit1 > bit0 Then
                        Tx03.AppendText("0")
                        Dim a4 As Byte
                        ' L_AB2_2 counts bits in the current byte and L_AB2_3 counts all decoded
                        ' bits; the latter is shown only when decoding ends on a long 0-run.
                        a4 = L_AB2_2.Text
                        a4 = a4 + 1
                        L_AB2_2.Text = a4
                        Dim a5 As Byte
                        a5 = L_AB2_3.Text
                        a5 = a5 + 1
                        L_AB2_3.Text = a5
                    Else
                        Tx03.AppendText("1")
                        Dim b4 As Byte
                        b4 = L_AB2_2.Text
                        b4 = b4 + 1
                        L_AB2_2.Text = b4
                        Dim b5 As Byte
                        b5 = L_AB2_3.Text
                        b5 = b5 + 1
                        L_AB2_3.Text = b5
                    End If
                    ' The new 1 opens the next mark, so the counters restart at no 0s and one 1,
                    ' and the sub-state returns to "F".
                    L_Bit0.Text = 0
                    L_Bit1.Text = 1
                    L_AB2_1.Text = "F"
                    ' At eight bits, Tx05 gets them in received order, then A_Block3 reverses Tx03
                    ' so the first received bit becomes the least significant. Example: "10000000"
                    ' → "00000001" → hex "01".
                    If L_AB2_2.Text = 8 Then
                        Dim bits1 As String
                        bits1 = Tx03.Text
                        Tx05.AppendText(bits1 & " ")
                        'tx03 ( A_Block3 )
                        A_Block3()
                        bits1 = Tx03.Text
                        Dim Count02 As Byte
                        ' Cnt01 counts finished bytes; Tx05 gets a line break only after the 5th
                        ' and the 10th byte.
                        Count02 = Cnt01.Text
                        Count02 = Count02 + 1
                        Cnt01.Text = Count02
                        If Count02 = 5 Then
                            Tx05.AppendText(Environment.NewLine)
                        ElseIf Count02 = 10 Then
                            Tx05.AppendText(Environment.NewLine)                        '交互に見やすくする
                        End If

                        Dim sb As Byte
                        Dim sc As String
                        ' Hex returns uppercase digits with no leading zero, so PadLeft keeps two
                        ' digits per byte: 10 → "A" → "0A".
                        sb = Convert.ToUInt32(bits1, 2)
                        sc = Hex(sb)
                        sc = sc.PadLeft(2, "0")
                        Tx04.AppendText(sc)
                        Tx03.Text = ""
                        L_AB2_2.Text = 0
                    End If
                End If
            End If
        End If
        ' Writing mon2 back carries the state to the next bit; without it every bit would be
        ' handled as state 0 again.
        L_AB2_0.Text = mon2
        '全体の流れ終了
    End Sub

    ''' <summary>
    ''' Reverses Tx03's character order after left-padding it to 8. Each character passes through a
    ''' Byte, so Tx03 must hold only digits, here 0s and 1s.
    ''' </summary>
    Private Sub A_Block3()
        Dim S_output As Byte
        Dim value02 As String                                                  'データ内容(文字)
        Dim i As Integer
        value02 = Tx03.Text
        Tx03.Text = ""
        value02 = value02.PadLeft(8, "0")
        S_output = 0
        For i = 0 To 7
            If i = 0 Then
                S_output = value02.Substring(7, 1)
                Tx03.AppendText(S_output)
            ElseIf i = 1 Then
                S_output = value02.Substring(6, 1)
                Tx03.AppendText(S_output)
            ElseIf i = 2 Then
                S_output = value02.Substring(5, 1)
                Tx03.AppendText(S_output)
            ElseIf i = 3 Then
                S_output = value02.Substring(4, 1)
                Tx03.AppendText(S_output)
            ElseIf i = 4 Then
                S_output = value02.Substring(3, 1)
                Tx03.AppendText(S_output)
            ElseIf i = 5 Then
                S_output = value02.Substring(2, 1)
                Tx03.AppendText(S_output)
            ElseIf i = 6 Then
                S_output = value02.Substring(1, 1)
                Tx03.AppendText(S_output)
            ElseIf i = 7 Then
                S_output = value02.Substring(0, 1)
                Tx03.AppendText(S_output)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns the decoder to its start: state 0, sub-state "F", zero counters and OK_01 = 1 so
    ''' A_Block2 runs again. Lb_Bunri1 = 1 keeps the first 1 in Lime mode from opening with a line
    ''' break; Cnt2_* stay as they are until A_Block2 next zeroes them.
    ''' </summary>
    Private Sub CLR_1()
        L_name2.Text = "フォーマット："                                         'フォーマット：家製協などを表示
        L_name1.Text = "ビット数: "                                             'ビット数を表示
        Tx02.Text = ""
        Tx03.Text = ""
        Tx04.Text = ""
        Tx05.Text = ""
        L_AB1_0.Text = 0
        L_AB1_1.Text = 0
        L_Hen02_1.Text = 0
        L_AB2_0.Text = 0
        L_AB2_1.Text = "F"
        L_AB2_2.Text = 0
        L_AB2_3.Text = 0
        L_Bit0.Text = 0
        L_Bit1.Text = 0
        Cnt01.Text = 0
        OK_01.Text = 1
        OK_02.Text = 1
        OK_02cnt.Text = 0
        Lb_Bunri1.Text = 1
        Lb_Bunri2.Text = 0
        Lb_Bunri3.Text = 1
        Tx05.ForeColor = Color.Black
        Tx04.ForeColor = Color.Black
    End Sub

    Private Sub Bt_CLR1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_CLR1.Click
        CLR_1()
    End Sub

    ''' <summary>
    ''' Closes the capture window opened in AddTextHex2: on the tenth tick F_CLR1 returns to 1, so
    ''' the next received byte wipes the display and starts a new capture. Cnt_T1 stops at 9 and is
    ''' zeroed when that capture starts.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick            '  フォーマット一覧リスト復帰
        Dim cnt1 As Byte
        cnt1 = Cnt_T1.Text
        cnt1 = cnt1 + 1
        If cnt1 = 10 Then
            F_CLR1.Text = 1
            Timer1.Enabled = False
        Else
            Cnt_T1.Text = cnt1
        End If
    End Sub

    ''' <summary>
    ''' Turns Lb_Cord1 into bytes, two hex digits at a time, and writes them. Worked example: "A1B2"
    ''' gives &amp;HA1, &amp;HB2. An odd count of digits, a non-hex digit, a closed port or a failed
    ''' write is shown as an error. No reply 6 comes then, so the channel is released as reply 6
    ''' would release it.
    ''' </summary>
    Private Sub コード送信()
        Dim value As Byte
        Dim value2 As Byte
        Dim output1 As String
        Dim output2(), output3() As Byte
        Dim code1 As String
        Dim number1, number2, i As Integer
        code1 = Lb_Cord1.Text
        number1 = code1.Length
        ' Math.Ceiling rounds an odd length up, so the last pair reads past the end and Substring
        ' throws into the Catch; "A1B" gives two pairs, the second of which fails.
        number2 = Math.Ceiling(number1 / 2)
        ReDim output2(number2 - 1)
        number1 = 0
        Try
            For i = 0 To (number2 - 1)
                output1 = code1.Substring(number1, 2)
                'byte型変換
                value = Convert.ToInt32(output1, 16)
                output2(i) = value
                number1 = number1 + 2
            Next

            If SerialPort1.IsOpen = True Then
                ' Mo_C2 = 1, set by Bt_C2, sends one extra byte taken from Tx_C2 ahead of the code
                ' bytes.
                If Mo_C2.Text = 1 Then
                    value2 = Tx_C2.Text
                    SerialPort1.Parity = IO.Ports.Parity.None      'パリティなし
                    ReDim output3(0)
                    output3(0) = value2
                    SerialPort1.Write(output3, 0, output3.Length)
                End If
                SerialPort1.Parity = IO.Ports.Parity.None 'パリティなし
                SerialPort1.Write(output2, 0, output2.Length)
            Else
                Throw New InvalidOperationException("接続先がありません")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー")
            ' Reply 6 is faked so ボタン処理 greys the channel in Bt_F2, clears Bt_F1 and also clears
            ' Mo_01, leaving reply-wait mode.
            Mo_02.Text = 6
            ボタン処理()
        End Try
    End Sub

    ''' <summary>
    ''' Sends Lb_setei as one byte, e.g. "240" → &amp;HF0. A closed port skips the write without a
    ''' message, yet callers still start Mood_T1, so the missing reply shows up as the Mood_T1
    ''' timeout.
    ''' </summary>
    Private Sub 設定送信()
        Dim Output1 As Byte
        Dim Output2() As Byte
        Output1 = Lb_setei.Text
        SerialPort1.Parity = IO.Ports.Parity.None       'パリティなし
        ReDim Output2(0)
        Output2(0) = Output1
        If SerialPort1.IsOpen = True Then
            SerialPort1.Write(Output2, 0, Output2.Length)
        End If
    End Sub

    ''' <summary>
    ''' F_Format = 1 unlocks the channel buttons; this button turns green only when reply 10
    ''' arrives.
    ''' </summary>
    Private Sub Bt_SetN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_SetN.Click
        F_Format.Text = 1
        Lb_setei.Text = 10
        設定送信()
        Mood_T1_set()
        Bt_color1()
    End Sub

    ''' <summary>
    ''' Same as Bt_SetN with code 20; reply 20 marks this button.
    ''' </summary>
    Private Sub Bt_SetK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_SetK.Click
        F_Format.Text = 1
        Lb_setei.Text = 20
        設定送信()
        Mood_T1_set()
        Bt_color1()
    End Sub

    ''' <summary>
    ''' Mo_04 = 1 enables channel sends and stops decoding of received bytes; the button turns green
    ''' on reply 240.
    ''' </summary>
    Private Sub Bt_M0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_M0.Click
        Mo_04.Text = 1
        Lb_setei.Text = 240
        設定送信()
        Mood_T1_set()
        Bt_color2()
    End Sub

    ''' <summary>
    ''' Mo_04 = 0 resumes decoding and blocks channel sends; reply 250 marks the button.
    ''' </summary>
    Private Sub Bt_M1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_M1.Click
        Mo_04.Text = 0
        Lb_setei.Text = 250
        設定送信()
        Mood_T1_set()
        Bt_color2()
    End Sub

    ''' <summary>
    ''' Arms reply wait: Mo_01 = 1 routes incoming bytes to ボタン処理 and Mood処理1, and Mood_T1 counts
    ''' ticks in Mo_03T from 0; without this a setting reply would be decoded as data.
    ''' </summary>
    Private Sub Mood_T1_set()
        Mo_03T.Text = 0
        Mo_01.Text = 1
        Mood_T1.Enabled = True
    End Sub

    ''' <summary>
    ''' Mo_C2 flips when the command is sent, before any reply, so 30 and 31 alternate; Mo_C2 = 1
    ''' also makes コード送信 send Tx_C2's byte first.
    ''' </summary>
    Private Sub Bt_C2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_C2.Click
        If Mo_C2.Text = 0 Then
            Mo_C2.Text = 1
            Lb_setei.Text = 30
            設定送信()
            Mood_T1_set()
        ElseIf Mo_C2.Text = 1 Then
            Mo_C2.Text = 0
            Lb_setei.Text = 31
            設定送信()
            Mood_T1_set()
        End If
    End Sub

    Private Sub Bt_color1()
        Bt_SetN.BackColor = Color.FromArgb(235, 235, 235)
        Bt_SetK.BackColor = Color.FromArgb(235, 235, 235)
    End Sub

    Private Sub Bt_color2()
        Bt_M0.BackColor = Color.FromArgb(235, 235, 235)
        Bt_M1.BackColor = Color.FromArgb(235, 235, 235)
    End Sub

    ''' <summary>
    ''' Reply timeout: Mood処理1 disables this timer on a matching reply; ten ticks without one give
    ''' up and close the port.
    ''' </summary>
    Private Sub Mood_T1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mood_T1.Tick
        Dim count1 As Byte
        count1 = Mo_03T.Text
        count1 = count1 + 1
        Mo_03T.Text = count1
        If count1 = 10 Then
            Mood_T1.Enabled = False
            Mo_01.Text = 0
            MsgBox("基板から応答がありません", vbOKOnly, "基板接続エラー")
            Bt_COM.Image = Image.FromFile(Application.StartupPath & "/images/Pow_off.gif")    'PowerOFF.gif
            Try
                SerialPort1.Close()      'ポートを閉じる
                Tx_Com1.Text = ""
            Catch ex As Exception
                MessageBox.Show(ex.Message, "エラー")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Runs after each successful open: on the fifth tick it sends the 250 setting exactly as Bt_M1
    ''' does, then stops.
    ''' </summary>
    Private Sub Mood_T2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mood_T2.Tick
        Dim c As Byte
        c = Mo_T2.Text
        c = c + 1
        Mo_T2.Text = c
        If c = 5 Then
            Mood_T2.Enabled = False
            Mo_04.Text = 0
            Lb_setei.Text = 250
            設定送信()
            Mood_T1_set()
            Bt_color2()
        End If
    End Sub

    ''' <summary>
    ''' A channel send needs a chosen format, a non-empty code, send mode (Mo_04 = 1) and no send
    ''' pending (Bt_F1 = 0). Bt_F1 = 1 locks all eight buttons, Bt_F2 records the channel for ボタン処理,
    ''' and Mo_01 = 1 lets the reply reach it; empty text or receive mode is ignored without a
    ''' message.
    ''' </summary>
    Private Sub Bt_ch1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bt_ch1.MouseDown
        If F_Format.Text = 1 Then
            If Tx_ch1.TextLength = 0 Then
            Else
                If Mo_04.Text = 1 Then
                    If Bt_F1.Text = 0 Then
                        Bt_ch1.BackColor = Color.Lime
                        Bt_F1.Text = 1
                        Bt_F2.Text = 1
                        Mo_01.Text = 1
                        Lb_Cord1.Text = Tx_ch1.Text
                        コード送信()
                    End If
                End If
            End If
        Else
            MsgBox("フォーマットを選択して下さい", vbOKOnly, "エラー")
        End If
    End Sub

    ''' <summary>
    ''' Same steps as Bt_ch1 with Tx_ch2 and Bt_F2 = 2.
    ''' </summary>
    Private Sub Bt_ch2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bt_ch2.MouseDown
        If F_Format.Text = 1 Then
            If Tx_ch2.TextLength = 0 Then
            Else
                If Mo_04.Text = 1 Then
                    If Bt_F1.Text = 0 Then
                        Bt_ch2.BackColor = Color.Lime
                        Bt_F1.Text = 1
                        Bt_F2.Text = 2
                        Mo_01.Text = 1
                        Lb_Cord1.Text = Tx_ch2.Text
                        コード送信()
                    End If
                End If
            End If
        Else
            MsgBox("フォーマットを選択して下さい", vbOKOnly, "エラー")
        End If
    End Sub

    ''' <summary>
    ''' Same steps as Bt_ch1 with Tx_ch3 and Bt_F2 = 3.
    ''' </summary>
    Private Sub Bt_ch3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bt_ch3.MouseDown
        If F_Format.Text = 1 Then
            If Tx_ch3.TextLength = 0 Then
            Else
                If Mo_04.Text = 1 Then
                    If Bt_F1.Text = 0 Then
                        Bt_ch3.BackColor = Color.Lime
                        Bt_F1.Text = 1
                        Bt_F2.Text = 3
                        Mo_01.Text = 1
                        Lb_Cord1.Text = Tx_ch3.Text
                        コード送信()
                    End If
                End If
            End If
        Else
            MsgBox("フォーマットを選択して下さい", vbOKOnly, "エラー")
        End If
    End Sub

    ''' <summary>
    ''' Same steps as Bt_ch1 with Tx_ch4 and Bt_F2 = 4.
    ''' </summary>
    Private Sub Bt_ch4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bt_ch4.MouseDown
        If F_Format.Text = 1 Then
            If Tx_ch4.TextLength = 0 Then
            Else
                If Mo_04.Text = 1 Then
                    If Bt_F1.Text = 0 Then
                        Bt_ch4.BackColor = Color.Lime
                        Bt_F1.Text = 1
                        Bt_F2.Text = 4
                        Mo_01.Text = 1
                        Lb_Cord1.Text = Tx_ch4.Text
                        コード送信()
                    End If
                End If
            End If
        Else
            MsgBox("フォーマットを選択して下さい", vbOKOnly, "エラー")
        End If
    End Sub

    ''' <summary>
    ''' Same steps as Bt_ch1 with Tx_ch5 and Bt_F2 = 5.
    ''' </summary>
    Private Sub Bt_ch5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bt_ch5.MouseDown
        If F_Format.Text = 1 Then
            If Tx_ch5.TextLength = 0 Then
            Else
                If Mo_04.Text = 1 Then
                    If Bt_F1.Text = 0 Then
                        Bt_ch5.BackColor = Color.Lime
                        Bt_F1.Text = 1
                        Bt_F2.Text = 5
                        Mo_01.Text = 1
                        Lb_Cord1.Text = Tx_ch5.Text
                        コード送信()
                    End If
                End If
            End If
        Else
            MsgBox("フォーマットを選択して下さい", vbOKOnly, "エラー")
        End If
    End Sub

    ''' <summary>
    ''' Same steps as Bt_ch1 with Tx_ch6 and Bt_F2 = 6.
    ''' </summary>
    Private Sub Bt_ch6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bt_ch6.MouseDown
        If F_Format.Text = 1 Then
            If Tx_ch6.TextLength = 0 Then
            Else
                If Mo_04.Text = 1 Then
                    If Bt_F1.Text = 0 Then
                        Bt_ch6.BackColor = Color.Lime
                        Bt_F1.Text = 1
                        Bt_F2.Text = 6
                        Mo_01.Text = 1
                        Lb_Cord1.Text = Tx_ch6.Text
                        コード送信()
                    End If
                End If
            End If
        Else
            MsgBox("フォーマットを選択して下さい", vbOKOnly, "エラー")
        End If
    End Sub

    ''' <summary>
    ''' Same steps as Bt_ch1 with Tx_ch7 and Bt_F2 = 7.
    ''' </summary>
    Private Sub Bt_ch7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bt_ch7.MouseDown
        If F_Format.Text = 1 Then
            If Tx_ch7.TextLength = 0 Then
            Else
                If Mo_04.Text = 1 Then
                    If Bt_F1.Text = 0 Then
                        Bt_ch7.BackColor = Color.Lime
                        Bt_F1.Text = 1
                        Bt_F2.Text = 7
                        Mo_01.Text = 1
                        Lb_Cord1.Text = Tx_ch7.Text
                        コード送信()
                    End If
                End If
            End If
        Else
            MsgBox("フォーマットを選択して下さい", vbOKOnly, "エラー")
        End If
    End Sub

    ''' <summary>
    ''' Same steps as Bt_ch1 with Tx_ch8 and Bt_F2 = 8.
    ''' </summary>
    Private Sub Bt_ch8_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bt_ch8.MouseDown
        If F_Format.Text = 1 Then
            If Tx_ch8.TextLength = 0 Then
            Else
                If Mo_04.Text = 1 Then
                    If Bt_F1.Text = 0 Then
                        Bt_ch8.BackColor = Color.Lime
                        Bt_F1.Text = 1
                        Bt_F2.Text = 8
                        Mo_01.Text = 1
                        Lb_Cord1.Text = Tx_ch8.Text
                        コード送信()
                    End If
                End If
            End If
        Else
            MsgBox("フォーマットを選択して下さい", vbOKOnly, "エラー")
        End If
    End Sub

    ''' <summary>
    ''' Bt_A's Lime colour is the flag A_Block1 tests; switching mid-capture changes the layout from
    ''' the next bit on without clearing Tx02.
    ''' </summary>
    Private Sub Bt_A_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_A.Click
        Bt_A.BackColor = Color.Lime
        Bt_B.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' White on Bt_A selects the fixed groups of ten bits in A_Block1.
    ''' </summary>
    Private Sub Bt_B_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_B.Click
        Bt_A.BackColor = Color.White
        Bt_B.BackColor = Color.Lime
    End Sub
End Class
