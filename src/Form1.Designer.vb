<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.L_Hen02_1 = New System.Windows.Forms.Label
        Me.L_AB1_0 = New System.Windows.Forms.Label
        Me.L_AB1_1 = New System.Windows.Forms.Label
        Me.L_AB2_0 = New System.Windows.Forms.Label
        Me.L_Bit0 = New System.Windows.Forms.Label
        Me.L_Bit1 = New System.Windows.Forms.Label
        Me.Bt_CLR1 = New System.Windows.Forms.Button
        Me.L_AB2_1 = New System.Windows.Forms.Label
        Me.L_AB2_2 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Bt_COM = New System.Windows.Forms.Button
        Me.Tx_Com1 = New System.Windows.Forms.TextBox
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Lb_com3 = New System.Windows.Forms.Label
        Me.Lb_com2 = New System.Windows.Forms.Label
        Me.Lb_com1 = New System.Windows.Forms.Label
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Com_T1 = New System.Windows.Forms.Timer(Me.components)
        Me.OK_01 = New System.Windows.Forms.Label
        Me.OK_02 = New System.Windows.Forms.Label
        Me.OK_02cnt = New System.Windows.Forms.Label
        Me.Data01 = New System.Windows.Forms.Label
        Me.Cnt01 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.F_CLR1 = New System.Windows.Forms.Label
        Me.Cnt_T1 = New System.Windows.Forms.Label
        Me.Lb_com4a = New System.Windows.Forms.Label
        Me.Lb_com4b = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Lb_Bunri1 = New System.Windows.Forms.Label
        Me.Lb_Bunri2 = New System.Windows.Forms.Label
        Me.Lb_Bunri3 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Tx02 = New System.Windows.Forms.TextBox
        Me.Tx03 = New System.Windows.Forms.TextBox
        Me.L_AB2_3 = New System.Windows.Forms.Label
        Me.Bt_ch1 = New System.Windows.Forms.Button
        Me.Bt_ch2 = New System.Windows.Forms.Button
        Me.Bt_ch3 = New System.Windows.Forms.Button
        Me.Tx_ch1 = New System.Windows.Forms.TextBox
        Me.Tx_ch2 = New System.Windows.Forms.TextBox
        Me.Tx_ch3 = New System.Windows.Forms.TextBox
        Me.Bt_SetN = New System.Windows.Forms.Button
        Me.Bt_SetK = New System.Windows.Forms.Button
        Me.Bt_M0 = New System.Windows.Forms.Button
        Me.Bt_M1 = New System.Windows.Forms.Button
        Me.Lb_setei = New System.Windows.Forms.Label
        Me.Mood_T1 = New System.Windows.Forms.Timer(Me.components)
        Me.Mo_01 = New System.Windows.Forms.Label
        Me.Mo_02 = New System.Windows.Forms.Label
        Me.Mo_03T = New System.Windows.Forms.Label
        Me.データ受信 = New System.Windows.Forms.GroupBox
        Me.L_name2 = New System.Windows.Forms.Label
        Me.L_name1 = New System.Windows.Forms.Label
        Me.Tx04 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Tx05 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Bt_B = New System.Windows.Forms.Button
        Me.Bt_A = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Tx_C2 = New System.Windows.Forms.TextBox
        Me.Bt_C2 = New System.Windows.Forms.Button
        Me.Bt_ch8 = New System.Windows.Forms.Button
        Me.Bt_ch7 = New System.Windows.Forms.Button
        Me.Bt_ch6 = New System.Windows.Forms.Button
        Me.Bt_ch5 = New System.Windows.Forms.Button
        Me.Bt_ch4 = New System.Windows.Forms.Button
        Me.Tx_ch8 = New System.Windows.Forms.TextBox
        Me.Tx_ch7 = New System.Windows.Forms.TextBox
        Me.Tx_ch6 = New System.Windows.Forms.TextBox
        Me.Tx_ch5 = New System.Windows.Forms.TextBox
        Me.Tx_ch4 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Mo_04 = New System.Windows.Forms.Label
        Me.Lb_Cord1 = New System.Windows.Forms.Label
        Me.Mood_T2 = New System.Windows.Forms.Timer(Me.components)
        Me.Mo_T2 = New System.Windows.Forms.Label
        Me.Cnt2_1 = New System.Windows.Forms.Label
        Me.Cnt2_2 = New System.Windows.Forms.Label
        Me.Cnt2_3 = New System.Windows.Forms.Label
        Me.Cnt2_F = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Mo_C2 = New System.Windows.Forms.Label
        Me.Bt_F1 = New System.Windows.Forms.Label
        Me.Bt_F2 = New System.Windows.Forms.Label
        Me.F_Format = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.データ受信.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'L_Hen02_1
        '
        Me.L_Hen02_1.AutoSize = True
        Me.L_Hen02_1.Location = New System.Drawing.Point(10, 505)
        Me.L_Hen02_1.Name = "L_Hen02_1"
        Me.L_Hen02_1.Size = New System.Drawing.Size(57, 12)
        Me.L_Hen02_1.TabIndex = 3
        Me.L_Hen02_1.Text = "L_Hen02_1"
        '
        'L_AB1_0
        '
        Me.L_AB1_0.AutoSize = True
        Me.L_AB1_0.Location = New System.Drawing.Point(80, 505)
        Me.L_AB1_0.Name = "L_AB1_0"
        Me.L_AB1_0.Size = New System.Drawing.Size(47, 12)
        Me.L_AB1_0.TabIndex = 4
        Me.L_AB1_0.Text = "L_AB1_0"
        '
        'L_AB1_1
        '
        Me.L_AB1_1.AutoSize = True
        Me.L_AB1_1.Location = New System.Drawing.Point(80, 520)
        Me.L_AB1_1.Name = "L_AB1_1"
        Me.L_AB1_1.Size = New System.Drawing.Size(47, 12)
        Me.L_AB1_1.TabIndex = 4
        Me.L_AB1_1.Text = "L_AB1_1"
        '
        'L_AB2_0
        '
        Me.L_AB2_0.AutoSize = True
        Me.L_AB2_0.Location = New System.Drawing.Point(10, 385)
        Me.L_AB2_0.Name = "L_AB2_0"
        Me.L_AB2_0.Size = New System.Drawing.Size(47, 12)
        Me.L_AB2_0.TabIndex = 4
        Me.L_AB2_0.Text = "L_AB2_0"
        '
        'L_Bit0
        '
        Me.L_Bit0.AutoSize = True
        Me.L_Bit0.Location = New System.Drawing.Point(80, 535)
        Me.L_Bit0.Name = "L_Bit0"
        Me.L_Bit0.Size = New System.Drawing.Size(36, 12)
        Me.L_Bit0.TabIndex = 4
        Me.L_Bit0.Text = "L_Bit0"
        '
        'L_Bit1
        '
        Me.L_Bit1.AutoSize = True
        Me.L_Bit1.Location = New System.Drawing.Point(80, 550)
        Me.L_Bit1.Name = "L_Bit1"
        Me.L_Bit1.Size = New System.Drawing.Size(36, 12)
        Me.L_Bit1.TabIndex = 4
        Me.L_Bit1.Text = "L_Bit1"
        '
        'Bt_CLR1
        '
        Me.Bt_CLR1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Bt_CLR1.Location = New System.Drawing.Point(300, 67)
        Me.Bt_CLR1.Name = "Bt_CLR1"
        Me.Bt_CLR1.Size = New System.Drawing.Size(70, 30)
        Me.Bt_CLR1.TabIndex = 7
        Me.Bt_CLR1.Text = "表示クリア"
        Me.Bt_CLR1.UseVisualStyleBackColor = False
        '
        'L_AB2_1
        '
        Me.L_AB2_1.AutoSize = True
        Me.L_AB2_1.Location = New System.Drawing.Point(10, 400)
        Me.L_AB2_1.Name = "L_AB2_1"
        Me.L_AB2_1.Size = New System.Drawing.Size(47, 12)
        Me.L_AB2_1.TabIndex = 4
        Me.L_AB2_1.Text = "L_AB2_1"
        '
        'L_AB2_2
        '
        Me.L_AB2_2.AutoSize = True
        Me.L_AB2_2.Location = New System.Drawing.Point(10, 415)
        Me.L_AB2_2.Name = "L_AB2_2"
        Me.L_AB2_2.Size = New System.Drawing.Size(47, 12)
        Me.L_AB2_2.TabIndex = 4
        Me.L_AB2_2.Text = "L_AB2_2"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Bt_COM)
        Me.GroupBox1.Controls.Add(Me.Tx_Com1)
        Me.GroupBox1.Controls.Add(Me.ListBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(140, 120)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "通信の ON/OFF"
        '
        'Bt_COM
        '
        Me.Bt_COM.Location = New System.Drawing.Point(80, 27)
        Me.Bt_COM.Name = "Bt_COM"
        Me.Bt_COM.Size = New System.Drawing.Size(50, 50)
        Me.Bt_COM.TabIndex = 2
        Me.Bt_COM.UseVisualStyleBackColor = True
        '
        'Tx_Com1
        '
        Me.Tx_Com1.Location = New System.Drawing.Point(10, 90)
        Me.Tx_Com1.Name = "Tx_Com1"
        Me.Tx_Com1.Size = New System.Drawing.Size(120, 19)
        Me.Tx_Com1.TabIndex = 6
        Me.Tx_Com1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 12
        Me.ListBox1.Location = New System.Drawing.Point(10, 20)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(60, 64)
        Me.ListBox1.TabIndex = 0
        '
        'Lb_com3
        '
        Me.Lb_com3.AutoSize = True
        Me.Lb_com3.Location = New System.Drawing.Point(80, 415)
        Me.Lb_com3.Name = "Lb_com3"
        Me.Lb_com3.Size = New System.Drawing.Size(48, 12)
        Me.Lb_com3.TabIndex = 11
        Me.Lb_com3.Text = "Lb_com3"
        '
        'Lb_com2
        '
        Me.Lb_com2.AutoSize = True
        Me.Lb_com2.Location = New System.Drawing.Point(80, 400)
        Me.Lb_com2.Name = "Lb_com2"
        Me.Lb_com2.Size = New System.Drawing.Size(48, 12)
        Me.Lb_com2.TabIndex = 9
        Me.Lb_com2.Text = "Lb_com2"
        '
        'Lb_com1
        '
        Me.Lb_com1.AutoSize = True
        Me.Lb_com1.Location = New System.Drawing.Point(80, 385)
        Me.Lb_com1.Name = "Lb_com1"
        Me.Lb_com1.Size = New System.Drawing.Size(48, 12)
        Me.Lb_com1.TabIndex = 10
        Me.Lb_com1.Text = "Lb_com1"
        '
        'SerialPort1
        '
        '
        'Com_T1
        '
        Me.Com_T1.Enabled = True
        Me.Com_T1.Interval = 500
        '
        'OK_01
        '
        Me.OK_01.AutoSize = True
        Me.OK_01.Location = New System.Drawing.Point(10, 535)
        Me.OK_01.Name = "OK_01"
        Me.OK_01.Size = New System.Drawing.Size(36, 12)
        Me.OK_01.TabIndex = 11
        Me.OK_01.Text = "OK_01"
        '
        'OK_02
        '
        Me.OK_02.AutoSize = True
        Me.OK_02.Location = New System.Drawing.Point(10, 550)
        Me.OK_02.Name = "OK_02"
        Me.OK_02.Size = New System.Drawing.Size(36, 12)
        Me.OK_02.TabIndex = 18
        Me.OK_02.Text = "OK_02"
        '
        'OK_02cnt
        '
        Me.OK_02cnt.AutoSize = True
        Me.OK_02cnt.Location = New System.Drawing.Point(10, 565)
        Me.OK_02cnt.Name = "OK_02cnt"
        Me.OK_02cnt.Size = New System.Drawing.Size(52, 12)
        Me.OK_02cnt.TabIndex = 19
        Me.OK_02cnt.Text = "OK_02cnt"
        '
        'Data01
        '
        Me.Data01.AutoSize = True
        Me.Data01.Location = New System.Drawing.Point(80, 490)
        Me.Data01.Name = "Data01"
        Me.Data01.Size = New System.Drawing.Size(41, 12)
        Me.Data01.TabIndex = 4
        Me.Data01.Text = "Data01"
        '
        'Cnt01
        '
        Me.Cnt01.AutoSize = True
        Me.Cnt01.Location = New System.Drawing.Point(80, 565)
        Me.Cnt01.Name = "Cnt01"
        Me.Cnt01.Size = New System.Drawing.Size(35, 12)
        Me.Cnt01.TabIndex = 21
        Me.Cnt01.Text = "Cnt01"
        '
        'Timer1
        '
        Me.Timer1.Interval = 50
        '
        'F_CLR1
        '
        Me.F_CLR1.AutoSize = True
        Me.F_CLR1.Location = New System.Drawing.Point(80, 475)
        Me.F_CLR1.Name = "F_CLR1"
        Me.F_CLR1.Size = New System.Drawing.Size(44, 12)
        Me.F_CLR1.TabIndex = 24
        Me.F_CLR1.Text = "F_CLR1"
        '
        'Cnt_T1
        '
        Me.Cnt_T1.AutoSize = True
        Me.Cnt_T1.Location = New System.Drawing.Point(10, 490)
        Me.Cnt_T1.Name = "Cnt_T1"
        Me.Cnt_T1.Size = New System.Drawing.Size(40, 12)
        Me.Cnt_T1.TabIndex = 24
        Me.Cnt_T1.Text = "Cnt_T1"
        '
        'Lb_com4a
        '
        Me.Lb_com4a.AutoSize = True
        Me.Lb_com4a.Location = New System.Drawing.Point(80, 430)
        Me.Lb_com4a.Name = "Lb_com4a"
        Me.Lb_com4a.Size = New System.Drawing.Size(54, 12)
        Me.Lb_com4a.TabIndex = 11
        Me.Lb_com4a.Text = "Lb_com4a"
        '
        'Lb_com4b
        '
        Me.Lb_com4b.AutoSize = True
        Me.Lb_com4b.Location = New System.Drawing.Point(80, 445)
        Me.Lb_com4b.Name = "Lb_com4b"
        Me.Lb_com4b.Size = New System.Drawing.Size(54, 12)
        Me.Lb_com4b.TabIndex = 11
        Me.Lb_com4b.Text = "Lb_com4b"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Location = New System.Drawing.Point(621, 702)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(179, 12)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "サンプル工房 (maker.example)"
        '
        'Lb_Bunri1
        '
        Me.Lb_Bunri1.AutoSize = True
        Me.Lb_Bunri1.Location = New System.Drawing.Point(10, 445)
        Me.Lb_Bunri1.Name = "Lb_Bunri1"
        Me.Lb_Bunri1.Size = New System.Drawing.Size(54, 12)
        Me.Lb_Bunri1.TabIndex = 27
        Me.Lb_Bunri1.Text = "Lb_Bunri1"
        '
        'Lb_Bunri2
        '
        Me.Lb_Bunri2.AutoSize = True
        Me.Lb_Bunri2.Location = New System.Drawing.Point(10, 460)
        Me.Lb_Bunri2.Name = "Lb_Bunri2"
        Me.Lb_Bunri2.Size = New System.Drawing.Size(54, 12)
        Me.Lb_Bunri2.TabIndex = 27
        Me.Lb_Bunri2.Text = "Lb_Bunri2"
        '
        'Lb_Bunri3
        '
        Me.Lb_Bunri3.AutoSize = True
        Me.Lb_Bunri3.Location = New System.Drawing.Point(10, 475)
        Me.Lb_Bunri3.Name = "Lb_Bunri3"
        Me.Lb_Bunri3.Size = New System.Drawing.Size(54, 12)
        Me.Lb_Bunri3.TabIndex = 27
        Me.Lb_Bunri3.Text = "Lb_Bunri3"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(10, 83)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(114, 12)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "0.1ms単位 取得データ"
        '
        'Tx02
        '
        Me.Tx02.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Tx02.Location = New System.Drawing.Point(10, 100)
        Me.Tx02.Multiline = True
        Me.Tx02.Name = "Tx02"
        Me.Tx02.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Tx02.Size = New System.Drawing.Size(360, 490)
        Me.Tx02.TabIndex = 2
        '
        'Tx03
        '
        Me.Tx03.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Tx03.Location = New System.Drawing.Point(12, 640)
        Me.Tx03.Name = "Tx03"
        Me.Tx03.Size = New System.Drawing.Size(85, 20)
        Me.Tx03.TabIndex = 8
        Me.Tx03.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'L_AB2_3
        '
        Me.L_AB2_3.AutoSize = True
        Me.L_AB2_3.Location = New System.Drawing.Point(10, 430)
        Me.L_AB2_3.Name = "L_AB2_3"
        Me.L_AB2_3.Size = New System.Drawing.Size(47, 12)
        Me.L_AB2_3.TabIndex = 32
        Me.L_AB2_3.Text = "L_AB2_3"
        '
        'Bt_ch1
        '
        Me.Bt_ch1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Bt_ch1.Location = New System.Drawing.Point(10, 215)
        Me.Bt_ch1.Name = "Bt_ch1"
        Me.Bt_ch1.Size = New System.Drawing.Size(60, 30)
        Me.Bt_ch1.TabIndex = 34
        Me.Bt_ch1.Text = "データ1"
        Me.Bt_ch1.UseVisualStyleBackColor = False
        '
        'Bt_ch2
        '
        Me.Bt_ch2.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Bt_ch2.Location = New System.Drawing.Point(10, 255)
        Me.Bt_ch2.Name = "Bt_ch2"
        Me.Bt_ch2.Size = New System.Drawing.Size(60, 30)
        Me.Bt_ch2.TabIndex = 34
        Me.Bt_ch2.Text = "データ2"
        Me.Bt_ch2.UseVisualStyleBackColor = False
        '
        'Bt_ch3
        '
        Me.Bt_ch3.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Bt_ch3.Location = New System.Drawing.Point(10, 295)
        Me.Bt_ch3.Name = "Bt_ch3"
        Me.Bt_ch3.Size = New System.Drawing.Size(60, 30)
        Me.Bt_ch3.TabIndex = 34
        Me.Bt_ch3.Text = "データ3"
        Me.Bt_ch3.UseVisualStyleBackColor = False
        '
        'Tx_ch1
        '
        Me.Tx_ch1.Location = New System.Drawing.Point(80, 220)
        Me.Tx_ch1.Name = "Tx_ch1"
        Me.Tx_ch1.Size = New System.Drawing.Size(160, 19)
        Me.Tx_ch1.TabIndex = 35
        '
        'Tx_ch2
        '
        Me.Tx_ch2.Location = New System.Drawing.Point(80, 260)
        Me.Tx_ch2.Name = "Tx_ch2"
        Me.Tx_ch2.Size = New System.Drawing.Size(160, 19)
        Me.Tx_ch2.TabIndex = 35
        '
        'Tx_ch3
        '
        Me.Tx_ch3.Location = New System.Drawing.Point(80, 300)
        Me.Tx_ch3.Name = "Tx_ch3"
        Me.Tx_ch3.Size = New System.Drawing.Size(160, 19)
        Me.Tx_ch3.TabIndex = 35
        '
        'Bt_SetN
        '
        Me.Bt_SetN.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Bt_SetN.Location = New System.Drawing.Point(10, 95)
        Me.Bt_SetN.Name = "Bt_SetN"
        Me.Bt_SetN.Size = New System.Drawing.Size(60, 30)
        Me.Bt_SetN.TabIndex = 37
        Me.Bt_SetN.Text = "NEC"
        Me.Bt_SetN.UseVisualStyleBackColor = False
        '
        'Bt_SetK
        '
        Me.Bt_SetK.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Bt_SetK.Location = New System.Drawing.Point(80, 95)
        Me.Bt_SetK.Name = "Bt_SetK"
        Me.Bt_SetK.Size = New System.Drawing.Size(60, 30)
        Me.Bt_SetK.TabIndex = 37
        Me.Bt_SetK.Text = "家製協"
        Me.Bt_SetK.UseVisualStyleBackColor = False
        '
        'Bt_M0
        '
        Me.Bt_M0.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Bt_M0.Location = New System.Drawing.Point(10, 20)
        Me.Bt_M0.Name = "Bt_M0"
        Me.Bt_M0.Size = New System.Drawing.Size(120, 40)
        Me.Bt_M0.TabIndex = 37
        Me.Bt_M0.Text = "送信モード"
        Me.Bt_M0.UseVisualStyleBackColor = False
        '
        'Bt_M1
        '
        Me.Bt_M1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Bt_M1.Location = New System.Drawing.Point(10, 20)
        Me.Bt_M1.Name = "Bt_M1"
        Me.Bt_M1.Size = New System.Drawing.Size(120, 40)
        Me.Bt_M1.TabIndex = 37
        Me.Bt_M1.Text = "受信モード"
        Me.Bt_M1.UseVisualStyleBackColor = False
        '
        'Lb_setei
        '
        Me.Lb_setei.AutoSize = True
        Me.Lb_setei.Location = New System.Drawing.Point(80, 460)
        Me.Lb_setei.Name = "Lb_setei"
        Me.Lb_setei.Size = New System.Drawing.Size(46, 12)
        Me.Lb_setei.TabIndex = 38
        Me.Lb_setei.Text = "Lb_setei"
        '
        'Mood_T1
        '
        '
        'Mo_01
        '
        Me.Mo_01.AutoSize = True
        Me.Mo_01.Location = New System.Drawing.Point(10, 580)
        Me.Mo_01.Name = "Mo_01"
        Me.Mo_01.Size = New System.Drawing.Size(36, 12)
        Me.Mo_01.TabIndex = 42
        Me.Mo_01.Text = "Mo_01"
        '
        'Mo_02
        '
        Me.Mo_02.AutoSize = True
        Me.Mo_02.Location = New System.Drawing.Point(10, 595)
        Me.Mo_02.Name = "Mo_02"
        Me.Mo_02.Size = New System.Drawing.Size(36, 12)
        Me.Mo_02.TabIndex = 42
        Me.Mo_02.Text = "Mo_02"
        '
        'Mo_03T
        '
        Me.Mo_03T.AutoSize = True
        Me.Mo_03T.Location = New System.Drawing.Point(10, 610)
        Me.Mo_03T.Name = "Mo_03T"
        Me.Mo_03T.Size = New System.Drawing.Size(43, 12)
        Me.Mo_03T.TabIndex = 42
        Me.Mo_03T.Text = "Mo_03T"
        '
        'データ受信
        '
        Me.データ受信.Controls.Add(Me.Bt_CLR1)
        Me.データ受信.Controls.Add(Me.Bt_M1)
        Me.データ受信.Controls.Add(Me.L_name2)
        Me.データ受信.Controls.Add(Me.L_name1)
        Me.データ受信.Controls.Add(Me.Tx04)
        Me.データ受信.Controls.Add(Me.Label12)
        Me.データ受信.Controls.Add(Me.Tx05)
        Me.データ受信.Controls.Add(Me.Label11)
        Me.データ受信.Controls.Add(Me.Tx02)
        Me.データ受信.Controls.Add(Me.Label10)
        Me.データ受信.Controls.Add(Me.PictureBox2)
        Me.データ受信.Controls.Add(Me.Panel1)
        Me.データ受信.Location = New System.Drawing.Point(160, 12)
        Me.データ受信.Name = "データ受信"
        Me.データ受信.Size = New System.Drawing.Size(380, 724)
        Me.データ受信.TabIndex = 44
        Me.データ受信.TabStop = False
        Me.データ受信.Text = "受信モード"
        '
        'L_name2
        '
        Me.L_name2.AutoSize = True
        Me.L_name2.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.L_name2.ForeColor = System.Drawing.Color.Blue
        Me.L_name2.Location = New System.Drawing.Point(200, 602)
        Me.L_name2.Name = "L_name2"
        Me.L_name2.Size = New System.Drawing.Size(85, 12)
        Me.L_name2.TabIndex = 23
        Me.L_name2.Text = "フォーマット形式："
        '
        'L_name1
        '
        Me.L_name1.AutoSize = True
        Me.L_name1.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.L_name1.ForeColor = System.Drawing.Color.Blue
        Me.L_name1.Location = New System.Drawing.Point(115, 602)
        Me.L_name1.Name = "L_name1"
        Me.L_name1.Size = New System.Drawing.Size(46, 12)
        Me.L_name1.TabIndex = 24
        Me.L_name1.Text = "ビット数："
        '
        'Tx04
        '
        Me.Tx04.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Tx04.Location = New System.Drawing.Point(10, 692)
        Me.Tx04.Name = "Tx04"
        Me.Tx04.Size = New System.Drawing.Size(360, 20)
        Me.Tx04.TabIndex = 19
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(10, 677)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(93, 12)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "16進数変換データ"
        '
        'Tx05
        '
        Me.Tx05.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Tx05.Location = New System.Drawing.Point(10, 617)
        Me.Tx05.Multiline = True
        Me.Tx05.Name = "Tx05"
        Me.Tx05.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Tx05.Size = New System.Drawing.Size(360, 50)
        Me.Tx05.TabIndex = 20
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(10, 602)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 12)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "2進数変換データ"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(5, 597)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(370, 121)
        Me.PictureBox2.TabIndex = 25
        Me.PictureBox2.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Bt_B)
        Me.Panel1.Controls.Add(Me.Bt_A)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Location = New System.Drawing.Point(140, 20)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(230, 40)
        Me.Panel1.TabIndex = 48
        '
        'Bt_B
        '
        Me.Bt_B.Location = New System.Drawing.Point(156, 7)
        Me.Bt_B.Name = "Bt_B"
        Me.Bt_B.Size = New System.Drawing.Size(40, 26)
        Me.Bt_B.TabIndex = 31
        Me.Bt_B.Text = "B"
        Me.Bt_B.UseVisualStyleBackColor = True
        '
        'Bt_A
        '
        Me.Bt_A.BackColor = System.Drawing.Color.White
        Me.Bt_A.Location = New System.Drawing.Point(105, 7)
        Me.Bt_A.Name = "Bt_A"
        Me.Bt_A.Size = New System.Drawing.Size(40, 26)
        Me.Bt_A.TabIndex = 31
        Me.Bt_A.Text = "A"
        Me.Bt_A.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Green
        Me.Label5.Location = New System.Drawing.Point(8, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 12)
        Me.Label5.TabIndex = 30
        Me.Label5.Text = "■ 表示方式"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Tx_C2)
        Me.GroupBox2.Controls.Add(Me.Bt_C2)
        Me.GroupBox2.Controls.Add(Me.Bt_ch8)
        Me.GroupBox2.Controls.Add(Me.Bt_ch7)
        Me.GroupBox2.Controls.Add(Me.Bt_ch6)
        Me.GroupBox2.Controls.Add(Me.Bt_ch5)
        Me.GroupBox2.Controls.Add(Me.Bt_ch4)
        Me.GroupBox2.Controls.Add(Me.Bt_ch1)
        Me.GroupBox2.Controls.Add(Me.Tx_ch1)
        Me.GroupBox2.Controls.Add(Me.Bt_ch2)
        Me.GroupBox2.Controls.Add(Me.Tx_ch2)
        Me.GroupBox2.Controls.Add(Me.Tx_ch8)
        Me.GroupBox2.Controls.Add(Me.Tx_ch7)
        Me.GroupBox2.Controls.Add(Me.Tx_ch6)
        Me.GroupBox2.Controls.Add(Me.Tx_ch5)
        Me.GroupBox2.Controls.Add(Me.Tx_ch4)
        Me.GroupBox2.Controls.Add(Me.Tx_ch3)
        Me.GroupBox2.Controls.Add(Me.Bt_ch3)
        Me.GroupBox2.Controls.Add(Me.Bt_SetK)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Bt_SetN)
        Me.GroupBox2.Controls.Add(Me.Bt_M0)
        Me.GroupBox2.Location = New System.Drawing.Point(550, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(250, 680)
        Me.GroupBox2.TabIndex = 45
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "送信モード"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(123, 164)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(20, 12)
        Me.Label3.TabIndex = 41
        Me.Label3.Text = "ms"
        '
        'Tx_C2
        '
        Me.Tx_C2.Location = New System.Drawing.Point(80, 160)
        Me.Tx_C2.Name = "Tx_C2"
        Me.Tx_C2.Size = New System.Drawing.Size(40, 19)
        Me.Tx_C2.TabIndex = 40
        Me.Tx_C2.Text = "30"
        Me.Tx_C2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Bt_C2
        '
        Me.Bt_C2.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Bt_C2.Location = New System.Drawing.Point(10, 155)
        Me.Bt_C2.Name = "Bt_C2"
        Me.Bt_C2.Size = New System.Drawing.Size(60, 30)
        Me.Bt_C2.TabIndex = 39
        Me.Bt_C2.Text = "OFF"
        Me.Bt_C2.UseVisualStyleBackColor = False
        '
        'Bt_ch8
        '
        Me.Bt_ch8.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Bt_ch8.Location = New System.Drawing.Point(12, 495)
        Me.Bt_ch8.Name = "Bt_ch8"
        Me.Bt_ch8.Size = New System.Drawing.Size(60, 30)
        Me.Bt_ch8.TabIndex = 38
        Me.Bt_ch8.Text = "データ8"
        Me.Bt_ch8.UseVisualStyleBackColor = False
        '
        'Bt_ch7
        '
        Me.Bt_ch7.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Bt_ch7.Location = New System.Drawing.Point(12, 455)
        Me.Bt_ch7.Name = "Bt_ch7"
        Me.Bt_ch7.Size = New System.Drawing.Size(60, 30)
        Me.Bt_ch7.TabIndex = 38
        Me.Bt_ch7.Text = "データ7"
        Me.Bt_ch7.UseVisualStyleBackColor = False
        '
        'Bt_ch6
        '
        Me.Bt_ch6.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Bt_ch6.Location = New System.Drawing.Point(10, 415)
        Me.Bt_ch6.Name = "Bt_ch6"
        Me.Bt_ch6.Size = New System.Drawing.Size(60, 30)
        Me.Bt_ch6.TabIndex = 38
        Me.Bt_ch6.Text = "データ6"
        Me.Bt_ch6.UseVisualStyleBackColor = False
        '
        'Bt_ch5
        '
        Me.Bt_ch5.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Bt_ch5.Location = New System.Drawing.Point(10, 375)
        Me.Bt_ch5.Name = "Bt_ch5"
        Me.Bt_ch5.Size = New System.Drawing.Size(60, 30)
        Me.Bt_ch5.TabIndex = 38
        Me.Bt_ch5.Text = "データ5"
        Me.Bt_ch5.UseVisualStyleBackColor = False
        '
        'Bt_ch4
        '
        Me.Bt_ch4.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Bt_ch4.Location = New System.Drawing.Point(10, 335)
        Me.Bt_ch4.Name = "Bt_ch4"
        Me.Bt_ch4.Size = New System.Drawing.Size(60, 30)
        Me.Bt_ch4.TabIndex = 38
        Me.Bt_ch4.Text = "データ4"
        Me.Bt_ch4.UseVisualStyleBackColor = False
        '
        'Tx_ch8
        '
        Me.Tx_ch8.Location = New System.Drawing.Point(80, 500)
        Me.Tx_ch8.Name = "Tx_ch8"
        Me.Tx_ch8.Size = New System.Drawing.Size(160, 19)
        Me.Tx_ch8.TabIndex = 35
        '
        'Tx_ch7
        '
        Me.Tx_ch7.Location = New System.Drawing.Point(80, 460)
        Me.Tx_ch7.Name = "Tx_ch7"
        Me.Tx_ch7.Size = New System.Drawing.Size(160, 19)
        Me.Tx_ch7.TabIndex = 35
        '
        'Tx_ch6
        '
        Me.Tx_ch6.Location = New System.Drawing.Point(80, 420)
        Me.Tx_ch6.Name = "Tx_ch6"
        Me.Tx_ch6.Size = New System.Drawing.Size(160, 19)
        Me.Tx_ch6.TabIndex = 35
        '
        'Tx_ch5
        '
        Me.Tx_ch5.Location = New System.Drawing.Point(80, 380)
        Me.Tx_ch5.Name = "Tx_ch5"
        Me.Tx_ch5.Size = New System.Drawing.Size(160, 19)
        Me.Tx_ch5.TabIndex = 35
        '
        'Tx_ch4
        '
        Me.Tx_ch4.Location = New System.Drawing.Point(80, 340)
        Me.Tx_ch4.Name = "Tx_ch4"
        Me.Tx_ch4.Size = New System.Drawing.Size(160, 19)
        Me.Tx_ch4.TabIndex = 35
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Green
        Me.Label4.Location = New System.Drawing.Point(10, 195)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(116, 12)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "■送信コード (16進数)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Green
        Me.Label2.Location = New System.Drawing.Point(10, 135)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "■2回送信"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Green
        Me.Label1.Location = New System.Drawing.Point(10, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 12)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "■ フォーマット選択"
        '
        'Mo_04
        '
        Me.Mo_04.AutoSize = True
        Me.Mo_04.Location = New System.Drawing.Point(10, 625)
        Me.Mo_04.Name = "Mo_04"
        Me.Mo_04.Size = New System.Drawing.Size(36, 12)
        Me.Mo_04.TabIndex = 46
        Me.Mo_04.Text = "Mo_04"
        '
        'Lb_Cord1
        '
        Me.Lb_Cord1.AutoSize = True
        Me.Lb_Cord1.Location = New System.Drawing.Point(10, 520)
        Me.Lb_Cord1.Name = "Lb_Cord1"
        Me.Lb_Cord1.Size = New System.Drawing.Size(51, 12)
        Me.Lb_Cord1.TabIndex = 47
        Me.Lb_Cord1.Text = "Lb_Cord1"
        '
        'Mood_T2
        '
        '
        'Mo_T2
        '
        Me.Mo_T2.AutoSize = True
        Me.Mo_T2.Location = New System.Drawing.Point(80, 580)
        Me.Mo_T2.Name = "Mo_T2"
        Me.Mo_T2.Size = New System.Drawing.Size(37, 12)
        Me.Mo_T2.TabIndex = 49
        Me.Mo_T2.Text = "Mo_T2"
        '
        'Cnt2_1
        '
        Me.Cnt2_1.AutoSize = True
        Me.Cnt2_1.Location = New System.Drawing.Point(10, 325)
        Me.Cnt2_1.Name = "Cnt2_1"
        Me.Cnt2_1.Size = New System.Drawing.Size(39, 12)
        Me.Cnt2_1.TabIndex = 50
        Me.Cnt2_1.Text = "Cnt2_1"
        '
        'Cnt2_2
        '
        Me.Cnt2_2.AutoSize = True
        Me.Cnt2_2.Location = New System.Drawing.Point(10, 340)
        Me.Cnt2_2.Name = "Cnt2_2"
        Me.Cnt2_2.Size = New System.Drawing.Size(39, 12)
        Me.Cnt2_2.TabIndex = 50
        Me.Cnt2_2.Text = "Cnt2_2"
        '
        'Cnt2_3
        '
        Me.Cnt2_3.AutoSize = True
        Me.Cnt2_3.Location = New System.Drawing.Point(10, 355)
        Me.Cnt2_3.Name = "Cnt2_3"
        Me.Cnt2_3.Size = New System.Drawing.Size(39, 12)
        Me.Cnt2_3.TabIndex = 50
        Me.Cnt2_3.Text = "Cnt2_3"
        '
        'Cnt2_F
        '
        Me.Cnt2_F.AutoSize = True
        Me.Cnt2_F.Location = New System.Drawing.Point(10, 310)
        Me.Cnt2_F.Name = "Cnt2_F"
        Me.Cnt2_F.Size = New System.Drawing.Size(40, 12)
        Me.Cnt2_F.TabIndex = 50
        Me.Cnt2_F.Text = "Cnt2_F"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(8, 307)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(142, 385)
        Me.PictureBox1.TabIndex = 51
        Me.PictureBox1.TabStop = False
        '
        'Mo_C2
        '
        Me.Mo_C2.AutoSize = True
        Me.Mo_C2.Location = New System.Drawing.Point(80, 325)
        Me.Mo_C2.Name = "Mo_C2"
        Me.Mo_C2.Size = New System.Drawing.Size(38, 12)
        Me.Mo_C2.TabIndex = 52
        Me.Mo_C2.Text = "Mo_C2"
        '
        'Bt_F1
        '
        Me.Bt_F1.AutoSize = True
        Me.Bt_F1.Location = New System.Drawing.Point(80, 340)
        Me.Bt_F1.Name = "Bt_F1"
        Me.Bt_F1.Size = New System.Drawing.Size(34, 12)
        Me.Bt_F1.TabIndex = 53
        Me.Bt_F1.Text = "Bt_F1"
        '
        'Bt_F2
        '
        Me.Bt_F2.AutoSize = True
        Me.Bt_F2.Location = New System.Drawing.Point(80, 355)
        Me.Bt_F2.Name = "Bt_F2"
        Me.Bt_F2.Size = New System.Drawing.Size(34, 12)
        Me.Bt_F2.TabIndex = 53
        Me.Bt_F2.Text = "Bt_F2"
        '
        'F_Format
        '
        Me.F_Format.AutoSize = True
        Me.F_Format.Location = New System.Drawing.Point(79, 608)
        Me.F_Format.Name = "F_Format"
        Me.F_Format.Size = New System.Drawing.Size(52, 12)
        Me.F_Format.TabIndex = 54
        Me.F_Format.Text = "F_Format"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(810, 741)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.F_Format)
        Me.Controls.Add(Me.Bt_F2)
        Me.Controls.Add(Me.Bt_F1)
        Me.Controls.Add(Me.Mo_C2)
        Me.Controls.Add(Me.Cnt2_3)
        Me.Controls.Add(Me.Cnt2_2)
        Me.Controls.Add(Me.Cnt2_F)
        Me.Controls.Add(Me.Cnt2_1)
        Me.Controls.Add(Me.Mo_T2)
        Me.Controls.Add(Me.データ受信)
        Me.Controls.Add(Me.Lb_Cord1)
        Me.Controls.Add(Me.Mo_04)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Mo_03T)
        Me.Controls.Add(Me.Mo_02)
        Me.Controls.Add(Me.Mo_01)
        Me.Controls.Add(Me.Lb_setei)
        Me.Controls.Add(Me.L_AB2_3)
        Me.Controls.Add(Me.Tx03)
        Me.Controls.Add(Me.Lb_Bunri3)
        Me.Controls.Add(Me.Lb_Bunri2)
        Me.Controls.Add(Me.Lb_Bunri1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Cnt_T1)
        Me.Controls.Add(Me.F_CLR1)
        Me.Controls.Add(Me.Cnt01)
        Me.Controls.Add(Me.OK_02cnt)
        Me.Controls.Add(Me.OK_02)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.OK_01)
        Me.Controls.Add(Me.Lb_com4b)
        Me.Controls.Add(Me.Lb_com4a)
        Me.Controls.Add(Me.Lb_com3)
        Me.Controls.Add(Me.Lb_com2)
        Me.Controls.Add(Me.Lb_com1)
        Me.Controls.Add(Me.L_Bit1)
        Me.Controls.Add(Me.L_Bit0)
        Me.Controls.Add(Me.Data01)
        Me.Controls.Add(Me.L_AB2_2)
        Me.Controls.Add(Me.L_AB2_1)
        Me.Controls.Add(Me.L_AB2_0)
        Me.Controls.Add(Me.L_AB1_1)
        Me.Controls.Add(Me.L_AB1_0)
        Me.Controls.Add(Me.L_Hen02_1)
        Me.MaximumSize = New System.Drawing.Size(826, 780)
        Me.MinimumSize = New System.Drawing.Size(826, 780)
        Me.Name = "Form1"
        Me.Text = "赤外線リモコン信号 表示ソフト　 (Ver.1.2)"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.データ受信.ResumeLayout(False)
        Me.データ受信.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents L_Hen02_1 As System.Windows.Forms.Label
    Friend WithEvents L_AB1_0 As System.Windows.Forms.Label
    Friend WithEvents L_AB1_1 As System.Windows.Forms.Label
    Friend WithEvents L_AB2_0 As System.Windows.Forms.Label
    Friend WithEvents L_Bit0 As System.Windows.Forms.Label
    Friend WithEvents L_Bit1 As System.Windows.Forms.Label
    Friend WithEvents Bt_CLR1 As System.Windows.Forms.Button
    Friend WithEvents L_AB2_1 As System.Windows.Forms.Label
    Friend WithEvents L_AB2_2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Bt_COM As System.Windows.Forms.Button
    Friend WithEvents Tx_Com1 As System.Windows.Forms.TextBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Lb_com3 As System.Windows.Forms.Label
    Friend WithEvents Lb_com2 As System.Windows.Forms.Label
    Friend WithEvents Lb_com1 As System.Windows.Forms.Label
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents Com_T1 As System.Windows.Forms.Timer
    Friend WithEvents OK_01 As System.Windows.Forms.Label
    Friend WithEvents OK_02 As System.Windows.Forms.Label
    Friend WithEvents OK_02cnt As System.Windows.Forms.Label
    Friend WithEvents Data01 As System.Windows.Forms.Label
    Friend WithEvents Cnt01 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents F_CLR1 As System.Windows.Forms.Label
    Friend WithEvents Cnt_T1 As System.Windows.Forms.Label
    Friend WithEvents Lb_com4a As System.Windows.Forms.Label
    Friend WithEvents Lb_com4b As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Lb_Bunri1 As System.Windows.Forms.Label
    Friend WithEvents Lb_Bunri2 As System.Windows.Forms.Label
    Friend WithEvents Lb_Bunri3 As System.Windows.Forms.Label
    Friend WithEvents Tx02 As System.Windows.Forms.TextBox
    Friend WithEvents Tx03 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents L_AB2_3 As System.Windows.Forms.Label
    Friend WithEvents Bt_ch1 As System.Windows.Forms.Button
    Friend WithEvents Bt_ch2 As System.Windows.Forms.Button
    Friend WithEvents Bt_ch3 As System.Windows.Forms.Button
    Friend WithEvents Tx_ch1 As System.Windows.Forms.TextBox
    Friend WithEvents Tx_ch2 As System.Windows.Forms.TextBox
    Friend WithEvents Tx_ch3 As System.Windows.Forms.TextBox
    Friend WithEvents Bt_SetN As System.Windows.Forms.Button
    Friend WithEvents Bt_SetK As System.Windows.Forms.Button
    Friend WithEvents Bt_M0 As System.Windows.Forms.Button
    Friend WithEvents Bt_M1 As System.Windows.Forms.Button
    Friend WithEvents Lb_setei As System.Windows.Forms.Label
    Friend WithEvents Mood_T1 As System.Windows.Forms.Timer
    Friend WithEvents Mo_01 As System.Windows.Forms.Label
    Friend WithEvents Mo_02 As System.Windows.Forms.Label
    Friend WithEvents Mo_03T As System.Windows.Forms.Label
    Friend WithEvents データ受信 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Mo_04 As System.Windows.Forms.Label
    Friend WithEvents Lb_Cord1 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Mood_T2 As System.Windows.Forms.Timer
    Friend WithEvents Mo_T2 As System.Windows.Forms.Label
    Friend WithEvents Cnt2_1 As System.Windows.Forms.Label
    Friend WithEvents Cnt2_2 As System.Windows.Forms.Label
    Friend WithEvents Cnt2_3 As System.Windows.Forms.Label
    Friend WithEvents Cnt2_F As System.Windows.Forms.Label
    Friend WithEvents Bt_ch4 As System.Windows.Forms.Button
    Friend WithEvents Bt_ch8 As System.Windows.Forms.Button
    Friend WithEvents Bt_ch7 As System.Windows.Forms.Button
    Friend WithEvents Bt_ch6 As System.Windows.Forms.Button
    Friend WithEvents Bt_ch5 As System.Windows.Forms.Button
    Friend WithEvents Tx_ch8 As System.Windows.Forms.TextBox
    Friend WithEvents Tx_ch7 As System.Windows.Forms.TextBox
    Friend WithEvents Tx_ch6 As System.Windows.Forms.TextBox
    Friend WithEvents Tx_ch5 As System.Windows.Forms.TextBox
    Friend WithEvents Tx_ch4 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Bt_C2 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Mo_C2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Tx_C2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Bt_F1 As System.Windows.Forms.Label
    Friend WithEvents Bt_F2 As System.Windows.Forms.Label
    Friend WithEvents L_name2 As System.Windows.Forms.Label
    Friend WithEvents L_name1 As System.Windows.Forms.Label
    Friend WithEvents Tx04 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Tx05 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents F_Format As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Bt_B As System.Windows.Forms.Button
    Friend WithEvents Bt_A As System.Windows.Forms.Button
End Class
