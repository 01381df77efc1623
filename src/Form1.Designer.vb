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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Bt_COM = New System.Windows.Forms.Button()
        Me.SerialPort1 = New PolledSerialPort(Me.components)
        Me.Tx_COM = New System.Windows.Forms.TextBox()
        Me.ListFile = New System.Windows.Forms.ListBox()
        Me.ListData = New System.Windows.Forms.ListBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Tx_P04 = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.sw4 = New System.Windows.Forms.Button()
        Me.sw3 = New System.Windows.Forms.Button()
        Me.sw2 = New System.Windows.Forms.Button()
        Me.sw1 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Bt_File_DOWN = New System.Windows.Forms.Button()
        Me.Bt_File_UP = New System.Windows.Forms.Button()
        Me.Bt_Data_DOWN = New System.Windows.Forms.Button()
        Me.Bt_Data_UP = New System.Windows.Forms.Button()
        Me.Lb_Data_a = New System.Windows.Forms.Label()
        Me.Lb_DataCount = New System.Windows.Forms.Label()
        Me.Lb_N2 = New System.Windows.Forms.Label()
        Me.Lb_N1 = New System.Windows.Forms.Label()
        Me.FileName = New System.Windows.Forms.Label()
        Me.Data2 = New System.Windows.Forms.Label()
        Me.Data1 = New System.Windows.Forms.Label()
        Me.Lb_Henkan2 = New System.Windows.Forms.Label()
        Me.Lb_Henkan = New System.Windows.Forms.Label()
        Me.FileName2 = New System.Windows.Forms.Label()
        Me.End3_1 = New System.Windows.Forms.Label()
        Me.End3 = New System.Windows.Forms.Label()
        Me.End2 = New System.Windows.Forms.Label()
        Me.End1 = New System.Windows.Forms.Label()
        Me.Hz_R = New System.Windows.Forms.Label()
        Me.flag3 = New System.Windows.Forms.Label()
        Me.Hz_F = New System.Windows.Forms.Label()
        Me.Flag2 = New System.Windows.Forms.Label()
        Me.Flag1 = New System.Windows.Forms.Label()
        Me.T2C2 = New System.Windows.Forms.Label()
        Me.T2C1 = New System.Windows.Forms.Label()
        Me.Lb_com3 = New System.Windows.Forms.Label()
        Me.Lb_com2 = New System.Windows.Forms.Label()
        Me.Lb_com1 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.op3 = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.op3r = New System.Windows.Forms.TextBox()
        Me.op3f = New System.Windows.Forms.TextBox()
        Me.op2r = New System.Windows.Forms.TextBox()
        Me.op2f = New System.Windows.Forms.TextBox()
        Me.op1r = New System.Windows.Forms.TextBox()
        Me.op1f = New System.Windows.Forms.TextBox()
        Me.op2 = New System.Windows.Forms.Button()
        Me.op1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Bt_name1 = New System.Windows.Forms.Button()
        Me.CSV_FileName = New System.Windows.Forms.TextBox()
        Me.Bt_name1D = New System.Windows.Forms.Button()
        Me.Bt_name2 = New System.Windows.Forms.Button()
        Me.Tx_name2a = New System.Windows.Forms.TextBox()
        Me.Tx_name2b = New System.Windows.Forms.TextBox()
        Me.Tx_name2c = New System.Windows.Forms.TextBox()
        Me.Bt_name2D = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Bt_name2C = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Tx_P01 = New System.Windows.Forms.TextBox()
        Me.Tx_P03 = New System.Windows.Forms.TextBox()
        Me.Tx_P02 = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ChBox1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 12
        Me.ListBox1.Location = New System.Drawing.Point(60, 14)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(70, 52)
        Me.ListBox1.TabIndex = 0
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        '
        'Bt_COM
        '
        Me.Bt_COM.Location = New System.Drawing.Point(6, 14)
        Me.Bt_COM.Name = "Bt_COM"
        Me.Bt_COM.Size = New System.Drawing.Size(50, 50)
        Me.Bt_COM.TabIndex = 2
        Me.Bt_COM.UseVisualStyleBackColor = True
        '
        'Tx_COM
        '
        Me.Tx_COM.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Tx_COM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tx_COM.Location = New System.Drawing.Point(7, 67)
        Me.Tx_COM.Name = "Tx_COM"
        Me.Tx_COM.Size = New System.Drawing.Size(123, 19)
        Me.Tx_COM.TabIndex = 10
        Me.Tx_COM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ListFile
        '
        Me.ListFile.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListFile.DisplayMember = "Name"
        Me.ListFile.FormattingEnabled = True
        Me.ListFile.ItemHeight = 12
        Me.ListFile.Location = New System.Drawing.Point(8, 33)
        Me.ListFile.Name = "ListFile"
        Me.ListFile.Size = New System.Drawing.Size(234, 88)
        Me.ListFile.TabIndex = 15
        '
        'ListData
        '
        Me.ListData.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListData.FormattingEnabled = True
        Me.ListData.ItemHeight = 12
        Me.ListData.Location = New System.Drawing.Point(8, 126)
        Me.ListData.Name = "ListData"
        Me.ListData.Size = New System.Drawing.Size(290, 196)
        Me.ListData.TabIndex = 15
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Tx_P04)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Controls.Add(Me.sw3)
        Me.GroupBox1.Controls.Add(Me.sw2)
        Me.GroupBox1.Controls.Add(Me.sw1)
        Me.GroupBox1.Location = New System.Drawing.Point(2, 169)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(298, 83)
        Me.GroupBox1.TabIndex = 17
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "IC-R6"
        '
        'Tx_P04
        '
        Me.Tx_P04.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tx_P04.BackColor = System.Drawing.SystemColors.Control
        Me.Tx_P04.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tx_P04.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Tx_P04.Location = New System.Drawing.Point(186, 20)
        Me.Tx_P04.Name = "Tx_P04"
        Me.Tx_P04.Size = New System.Drawing.Size(110, 15)
        Me.Tx_P04.TabIndex = 0
        Me.Tx_P04.Text = "音量： 00/39"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel1.Controls.Add(Me.ComboBox1)
        Me.Panel1.Controls.Add(Me.sw4)
        Me.Panel1.Location = New System.Drawing.Point(96, 45)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(200, 33)
        Me.Panel1.TabIndex = 10
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(45, 6)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(140, 20)
        Me.ComboBox1.TabIndex = 24
        '
        'sw4
        '
        Me.sw4.Location = New System.Drawing.Point(3, 4)
        Me.sw4.Name = "sw4"
        Me.sw4.Size = New System.Drawing.Size(40, 25)
        Me.sw4.TabIndex = 9
        Me.sw4.Text = "実行"
        Me.sw4.UseVisualStyleBackColor = True
        '
        'sw3
        '
        Me.sw3.Location = New System.Drawing.Point(8, 49)
        Me.sw3.Name = "sw3"
        Me.sw3.Size = New System.Drawing.Size(80, 25)
        Me.sw3.TabIndex = 7
        Me.sw3.Text = "受信ﾓｰﾄﾞ"
        Me.sw3.UseVisualStyleBackColor = True
        '
        'sw2
        '
        Me.sw2.Location = New System.Drawing.Point(96, 16)
        Me.sw2.Name = "sw2"
        Me.sw2.Size = New System.Drawing.Size(80, 25)
        Me.sw2.TabIndex = 6
        Me.sw2.Text = "音量 (大)"
        Me.sw2.UseVisualStyleBackColor = True
        '
        'sw1
        '
        Me.sw1.Location = New System.Drawing.Point(8, 16)
        Me.sw1.Name = "sw1"
        Me.sw1.Size = New System.Drawing.Size(80, 25)
        Me.sw1.TabIndex = 6
        Me.sw1.Text = "音量 (小)"
        Me.sw1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Tx_COM)
        Me.GroupBox2.Controls.Add(Me.Bt_COM)
        Me.GroupBox2.Controls.Add(Me.ListBox1)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(140, 90)
        Me.GroupBox2.TabIndex = 20
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "通信設定"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ListData)
        Me.GroupBox3.Controls.Add(Me.Bt_File_DOWN)
        Me.GroupBox3.Controls.Add(Me.Bt_File_UP)
        Me.GroupBox3.Controls.Add(Me.Bt_Data_DOWN)
        Me.GroupBox3.Controls.Add(Me.Bt_Data_UP)
        Me.GroupBox3.Controls.Add(Me.Lb_Data_a)
        Me.GroupBox3.Controls.Add(Me.ListFile)
        Me.GroupBox3.Controls.Add(Me.Lb_DataCount)
        Me.GroupBox3.Controls.Add(Me.Lb_N2)
        Me.GroupBox3.Controls.Add(Me.Lb_N1)
        Me.GroupBox3.Controls.Add(Me.FileName)
        Me.GroupBox3.Controls.Add(Me.Data2)
        Me.GroupBox3.Controls.Add(Me.Data1)
        Me.GroupBox3.Controls.Add(Me.Lb_Henkan2)
        Me.GroupBox3.Controls.Add(Me.Lb_Henkan)
        Me.GroupBox3.Controls.Add(Me.FileName2)
        Me.GroupBox3.Controls.Add(Me.End3_1)
        Me.GroupBox3.Controls.Add(Me.End3)
        Me.GroupBox3.Controls.Add(Me.End2)
        Me.GroupBox3.Controls.Add(Me.End1)
        Me.GroupBox3.Controls.Add(Me.Hz_R)
        Me.GroupBox3.Controls.Add(Me.flag3)
        Me.GroupBox3.Controls.Add(Me.Hz_F)
        Me.GroupBox3.Controls.Add(Me.Flag2)
        Me.GroupBox3.Controls.Add(Me.Flag1)
        Me.GroupBox3.Controls.Add(Me.T2C2)
        Me.GroupBox3.Controls.Add(Me.T2C1)
        Me.GroupBox3.Controls.Add(Me.Lb_com3)
        Me.GroupBox3.Controls.Add(Me.Lb_com2)
        Me.GroupBox3.Controls.Add(Me.Lb_com1)
        Me.GroupBox3.Location = New System.Drawing.Point(2, 282)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(306, 328)
        Me.GroupBox3.TabIndex = 21
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "受信周波数"
        '
        'Bt_File_DOWN
        '
        Me.Bt_File_DOWN.Location = New System.Drawing.Point(248, 42)
        Me.Bt_File_DOWN.Name = "Bt_File_DOWN"
        Me.Bt_File_DOWN.Size = New System.Drawing.Size(50, 24)
        Me.Bt_File_DOWN.TabIndex = 42
        Me.Bt_File_DOWN.Text = "↓(S)"
        Me.Bt_File_DOWN.UseVisualStyleBackColor = True
        '
        'Bt_File_UP
        '
        Me.Bt_File_UP.Location = New System.Drawing.Point(248, 16)
        Me.Bt_File_UP.Name = "Bt_File_UP"
        Me.Bt_File_UP.Size = New System.Drawing.Size(50, 24)
        Me.Bt_File_UP.TabIndex = 42
        Me.Bt_File_UP.Text = "↑(A)"
        Me.Bt_File_UP.UseVisualStyleBackColor = True
        '
        'Bt_Data_DOWN
        '
        Me.Bt_Data_DOWN.Location = New System.Drawing.Point(248, 96)
        Me.Bt_Data_DOWN.Name = "Bt_Data_DOWN"
        Me.Bt_Data_DOWN.Size = New System.Drawing.Size(50, 24)
        Me.Bt_Data_DOWN.TabIndex = 41
        Me.Bt_Data_DOWN.Text = "↓(X)"
        Me.Bt_Data_DOWN.UseVisualStyleBackColor = True
        '
        'Bt_Data_UP
        '
        Me.Bt_Data_UP.Location = New System.Drawing.Point(248, 70)
        Me.Bt_Data_UP.Name = "Bt_Data_UP"
        Me.Bt_Data_UP.Size = New System.Drawing.Size(50, 24)
        Me.Bt_Data_UP.TabIndex = 41
        Me.Bt_Data_UP.Text = "↑(Z)"
        Me.Bt_Data_UP.UseVisualStyleBackColor = True
        '
        'Lb_Data_a
        '
        Me.Lb_Data_a.AutoSize = True
        Me.Lb_Data_a.Location = New System.Drawing.Point(153, 287)
        Me.Lb_Data_a.Name = "Lb_Data_a"
        Me.Lb_Data_a.Size = New System.Drawing.Size(55, 12)
        Me.Lb_Data_a.TabIndex = 40
        Me.Lb_Data_a.Text = "Lb_Data_a"
        '
        'Lb_DataCount
        '
        Me.Lb_DataCount.AutoSize = True
        Me.Lb_DataCount.Location = New System.Drawing.Point(153, 273)
        Me.Lb_DataCount.Name = "Lb_DataCount"
        Me.Lb_DataCount.Size = New System.Drawing.Size(75, 12)
        Me.Lb_DataCount.TabIndex = 40
        Me.Lb_DataCount.Text = "Lb_DataCount"
        '
        'Lb_N2
        '
        Me.Lb_N2.AutoSize = True
        Me.Lb_N2.Location = New System.Drawing.Point(153, 258)
        Me.Lb_N2.Name = "Lb_N2"
        Me.Lb_N2.Size = New System.Drawing.Size(35, 12)
        Me.Lb_N2.TabIndex = 40
        Me.Lb_N2.Text = "Lb_N2"
        '
        'Lb_N1
        '
        Me.Lb_N1.AutoSize = True
        Me.Lb_N1.Location = New System.Drawing.Point(153, 245)
        Me.Lb_N1.Name = "Lb_N1"
        Me.Lb_N1.Size = New System.Drawing.Size(35, 12)
        Me.Lb_N1.TabIndex = 40
        Me.Lb_N1.Text = "Lb_N1"
        '
        'FileName
        '
        Me.FileName.AutoSize = True
        Me.FileName.ForeColor = System.Drawing.SystemColors.Control
        Me.FileName.Location = New System.Drawing.Point(20, 192)
        Me.FileName.Name = "FileName"
        Me.FileName.Size = New System.Drawing.Size(53, 12)
        Me.FileName.TabIndex = 39
        Me.FileName.Text = "FileName"
        '
        'Data2
        '
        Me.Data2.AutoSize = True
        Me.Data2.ForeColor = System.Drawing.Color.Gray
        Me.Data2.Location = New System.Drawing.Point(24, 273)
        Me.Data2.Name = "Data2"
        Me.Data2.Size = New System.Drawing.Size(35, 12)
        Me.Data2.TabIndex = 38
        Me.Data2.Text = "Data2"
        '
        'Data1
        '
        Me.Data1.AutoSize = True
        Me.Data1.ForeColor = System.Drawing.Color.Gray
        Me.Data1.Location = New System.Drawing.Point(24, 233)
        Me.Data1.Name = "Data1"
        Me.Data1.Size = New System.Drawing.Size(35, 12)
        Me.Data1.TabIndex = 37
        Me.Data1.Text = "Data1"
        '
        'Lb_Henkan2
        '
        Me.Lb_Henkan2.AutoSize = True
        Me.Lb_Henkan2.ForeColor = System.Drawing.Color.Gray
        Me.Lb_Henkan2.Location = New System.Drawing.Point(24, 253)
        Me.Lb_Henkan2.Name = "Lb_Henkan2"
        Me.Lb_Henkan2.Size = New System.Drawing.Size(65, 12)
        Me.Lb_Henkan2.TabIndex = 35
        Me.Lb_Henkan2.Text = "Lb_Henkan2"
        '
        'Lb_Henkan
        '
        Me.Lb_Henkan.AutoSize = True
        Me.Lb_Henkan.ForeColor = System.Drawing.Color.Gray
        Me.Lb_Henkan.Location = New System.Drawing.Point(24, 213)
        Me.Lb_Henkan.Name = "Lb_Henkan"
        Me.Lb_Henkan.Size = New System.Drawing.Size(59, 12)
        Me.Lb_Henkan.TabIndex = 36
        Me.Lb_Henkan.Text = "Lb_Henkan"
        '
        'FileName2
        '
        Me.FileName2.AutoSize = True
        Me.FileName2.ForeColor = System.Drawing.Color.Blue
        Me.FileName2.Location = New System.Drawing.Point(6, 17)
        Me.FileName2.Name = "FileName2"
        Me.FileName2.Size = New System.Drawing.Size(91, 12)
        Me.FileName2.TabIndex = 33
        Me.FileName2.Text = "選択中のファイル："
        '
        'End3_1
        '
        Me.End3_1.AutoSize = True
        Me.End3_1.ForeColor = System.Drawing.Color.Gray
        Me.End3_1.Location = New System.Drawing.Point(140, 204)
        Me.End3_1.Name = "End3_1"
        Me.End3_1.Size = New System.Drawing.Size(40, 12)
        Me.End3_1.TabIndex = 30
        Me.End3_1.Text = "End3_1"
        '
        'End3
        '
        Me.End3.AutoSize = True
        Me.End3.ForeColor = System.Drawing.Color.Gray
        Me.End3.Location = New System.Drawing.Point(140, 189)
        Me.End3.Name = "End3"
        Me.End3.Size = New System.Drawing.Size(30, 12)
        Me.End3.TabIndex = 29
        Me.End3.Text = "End3"
        '
        'End2
        '
        Me.End2.AutoSize = True
        Me.End2.ForeColor = System.Drawing.Color.Gray
        Me.End2.Location = New System.Drawing.Point(140, 174)
        Me.End2.Name = "End2"
        Me.End2.Size = New System.Drawing.Size(30, 12)
        Me.End2.TabIndex = 32
        Me.End2.Text = "End2"
        '
        'End1
        '
        Me.End1.AutoSize = True
        Me.End1.ForeColor = System.Drawing.Color.Gray
        Me.End1.Location = New System.Drawing.Point(140, 159)
        Me.End1.Name = "End1"
        Me.End1.Size = New System.Drawing.Size(30, 12)
        Me.End1.TabIndex = 31
        Me.End1.Text = "End1"
        '
        'Hz_R
        '
        Me.Hz_R.AutoSize = True
        Me.Hz_R.ForeColor = System.Drawing.Color.Gray
        Me.Hz_R.Location = New System.Drawing.Point(90, 138)
        Me.Hz_R.Name = "Hz_R"
        Me.Hz_R.Size = New System.Drawing.Size(30, 12)
        Me.Hz_R.TabIndex = 27
        Me.Hz_R.Text = "Hz_R"
        '
        'flag3
        '
        Me.flag3.AutoSize = True
        Me.flag3.ForeColor = System.Drawing.Color.Gray
        Me.flag3.Location = New System.Drawing.Point(20, 166)
        Me.flag3.Name = "flag3"
        Me.flag3.Size = New System.Drawing.Size(11, 12)
        Me.flag3.TabIndex = 13
        Me.flag3.Text = "0"
        '
        'Hz_F
        '
        Me.Hz_F.AutoSize = True
        Me.Hz_F.ForeColor = System.Drawing.Color.Gray
        Me.Hz_F.Location = New System.Drawing.Point(60, 138)
        Me.Hz_F.Name = "Hz_F"
        Me.Hz_F.Size = New System.Drawing.Size(29, 12)
        Me.Hz_F.TabIndex = 28
        Me.Hz_F.Text = "Hz_F"
        '
        'Flag2
        '
        Me.Flag2.AutoSize = True
        Me.Flag2.ForeColor = System.Drawing.Color.Gray
        Me.Flag2.Location = New System.Drawing.Point(40, 138)
        Me.Flag2.Name = "Flag2"
        Me.Flag2.Size = New System.Drawing.Size(11, 12)
        Me.Flag2.TabIndex = 26
        Me.Flag2.Text = "0"
        '
        'Flag1
        '
        Me.Flag1.AutoSize = True
        Me.Flag1.ForeColor = System.Drawing.Color.Gray
        Me.Flag1.Location = New System.Drawing.Point(20, 138)
        Me.Flag1.Name = "Flag1"
        Me.Flag1.Size = New System.Drawing.Size(11, 12)
        Me.Flag1.TabIndex = 25
        Me.Flag1.Text = "0"
        '
        'T2C2
        '
        Me.T2C2.AutoSize = True
        Me.T2C2.ForeColor = System.Drawing.Color.Gray
        Me.T2C2.Location = New System.Drawing.Point(250, 204)
        Me.T2C2.Name = "T2C2"
        Me.T2C2.Size = New System.Drawing.Size(32, 12)
        Me.T2C2.TabIndex = 21
        Me.T2C2.Text = "T2C2"
        '
        'T2C1
        '
        Me.T2C1.AutoSize = True
        Me.T2C1.ForeColor = System.Drawing.Color.Gray
        Me.T2C1.Location = New System.Drawing.Point(220, 204)
        Me.T2C1.Name = "T2C1"
        Me.T2C1.Size = New System.Drawing.Size(32, 12)
        Me.T2C1.TabIndex = 20
        Me.T2C1.Text = "T2C1"
        '
        'Lb_com3
        '
        Me.Lb_com3.AutoSize = True
        Me.Lb_com3.ForeColor = System.Drawing.Color.Gray
        Me.Lb_com3.Location = New System.Drawing.Point(220, 189)
        Me.Lb_com3.Name = "Lb_com3"
        Me.Lb_com3.Size = New System.Drawing.Size(48, 12)
        Me.Lb_com3.TabIndex = 22
        Me.Lb_com3.Text = "Lb_com3"
        '
        'Lb_com2
        '
        Me.Lb_com2.AutoSize = True
        Me.Lb_com2.ForeColor = System.Drawing.Color.Gray
        Me.Lb_com2.Location = New System.Drawing.Point(220, 174)
        Me.Lb_com2.Name = "Lb_com2"
        Me.Lb_com2.Size = New System.Drawing.Size(48, 12)
        Me.Lb_com2.TabIndex = 24
        Me.Lb_com2.Text = "Lb_com2"
        '
        'Lb_com1
        '
        Me.Lb_com1.AutoSize = True
        Me.Lb_com1.ForeColor = System.Drawing.Color.Gray
        Me.Lb_com1.Location = New System.Drawing.Point(220, 159)
        Me.Lb_com1.Name = "Lb_com1"
        Me.Lb_com1.Size = New System.Drawing.Size(48, 12)
        Me.Lb_com1.TabIndex = 23
        Me.Lb_com1.Text = "Lb_com1"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.op3)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.op3r)
        Me.GroupBox4.Controls.Add(Me.op3f)
        Me.GroupBox4.Controls.Add(Me.op2r)
        Me.GroupBox4.Controls.Add(Me.op2f)
        Me.GroupBox4.Controls.Add(Me.op1r)
        Me.GroupBox4.Controls.Add(Me.op1f)
        Me.GroupBox4.Controls.Add(Me.op2)
        Me.GroupBox4.Controls.Add(Me.op1)
        Me.GroupBox4.Location = New System.Drawing.Point(146, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(154, 90)
        Me.GroupBox4.TabIndex = 22
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "一時登録"
        '
        'op3
        '
        Me.op3.Location = New System.Drawing.Point(2, 62)
        Me.op3.Name = "op3"
        Me.op3.Size = New System.Drawing.Size(40, 22)
        Me.op3.TabIndex = 3
        Me.op3.Text = "3(E)"
        Me.op3.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(81, 66)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(7, 12)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "."
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(81, 42)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(7, 12)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(81, 18)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(7, 12)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "."
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(121, 68)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(27, 12)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "MHz"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(121, 44)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(27, 12)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "MHz"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(121, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "MHz"
        '
        'op3r
        '
        Me.op3r.Location = New System.Drawing.Point(89, 63)
        Me.op3r.Name = "op3r"
        Me.op3r.Size = New System.Drawing.Size(30, 19)
        Me.op3r.TabIndex = 1
        '
        'op3f
        '
        Me.op3f.Location = New System.Drawing.Point(44, 63)
        Me.op3f.Name = "op3f"
        Me.op3f.Size = New System.Drawing.Size(35, 19)
        Me.op3f.TabIndex = 1
        Me.op3f.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'op2r
        '
        Me.op2r.Location = New System.Drawing.Point(89, 39)
        Me.op2r.Name = "op2r"
        Me.op2r.Size = New System.Drawing.Size(30, 19)
        Me.op2r.TabIndex = 1
        '
        'op2f
        '
        Me.op2f.Location = New System.Drawing.Point(44, 39)
        Me.op2f.Name = "op2f"
        Me.op2f.Size = New System.Drawing.Size(35, 19)
        Me.op2f.TabIndex = 1
        Me.op2f.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'op1r
        '
        Me.op1r.Location = New System.Drawing.Point(89, 15)
        Me.op1r.Name = "op1r"
        Me.op1r.Size = New System.Drawing.Size(30, 19)
        Me.op1r.TabIndex = 1
        '
        'op1f
        '
        Me.op1f.Location = New System.Drawing.Point(44, 15)
        Me.op1f.Name = "op1f"
        Me.op1f.Size = New System.Drawing.Size(35, 19)
        Me.op1f.TabIndex = 1
        Me.op1f.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'op2
        '
        Me.op2.Location = New System.Drawing.Point(2, 38)
        Me.op2.Name = "op2"
        Me.op2.Size = New System.Drawing.Size(40, 22)
        Me.op2.TabIndex = 0
        Me.op2.Text = "2(W)"
        Me.op2.UseVisualStyleBackColor = True
        '
        'op1
        '
        Me.op1.Location = New System.Drawing.Point(2, 14)
        Me.op1.Name = "op1"
        Me.op1.Size = New System.Drawing.Size(40, 22)
        Me.op1.TabIndex = 0
        Me.op1.Text = "1(Q)"
        Me.op1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(124, 617)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(179, 12)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "サンプル工作室 (workshop.example)"
        '
        'Timer2
        '
        Me.Timer2.Interval = 200
        '
        'Bt_name1
        '
        Me.Bt_name1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Bt_name1.Location = New System.Drawing.Point(8, 24)
        Me.Bt_name1.Name = "Bt_name1"
        Me.Bt_name1.Size = New System.Drawing.Size(60, 30)
        Me.Bt_name1.TabIndex = 24
        Me.Bt_name1.Text = "作　成"
        Me.Bt_name1.UseVisualStyleBackColor = False
        '
        'CSV_FileName
        '
        Me.CSV_FileName.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CSV_FileName.Location = New System.Drawing.Point(69, 61)
        Me.CSV_FileName.Name = "CSV_FileName"
        Me.CSV_FileName.Size = New System.Drawing.Size(200, 23)
        Me.CSV_FileName.TabIndex = 25
        '
        'Bt_name1D
        '
        Me.Bt_name1D.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Bt_name1D.Location = New System.Drawing.Point(76, 24)
        Me.Bt_name1D.Name = "Bt_name1D"
        Me.Bt_name1D.Size = New System.Drawing.Size(60, 30)
        Me.Bt_name1D.TabIndex = 26
        Me.Bt_name1D.Text = "削　除"
        Me.Bt_name1D.UseVisualStyleBackColor = False
        '
        'Bt_name2
        '
        Me.Bt_name2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Bt_name2.Location = New System.Drawing.Point(8, 24)
        Me.Bt_name2.Name = "Bt_name2"
        Me.Bt_name2.Size = New System.Drawing.Size(60, 30)
        Me.Bt_name2.TabIndex = 27
        Me.Bt_name2.Text = "登　録"
        Me.Bt_name2.UseVisualStyleBackColor = False
        '
        'Tx_name2a
        '
        Me.Tx_name2a.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Tx_name2a.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Tx_name2a.Location = New System.Drawing.Point(63, 61)
        Me.Tx_name2a.Name = "Tx_name2a"
        Me.Tx_name2a.Size = New System.Drawing.Size(50, 23)
        Me.Tx_name2a.TabIndex = 28
        Me.Tx_name2a.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Tx_name2b
        '
        Me.Tx_name2b.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Tx_name2b.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Tx_name2b.Location = New System.Drawing.Point(128, 61)
        Me.Tx_name2b.Name = "Tx_name2b"
        Me.Tx_name2b.Size = New System.Drawing.Size(50, 23)
        Me.Tx_name2b.TabIndex = 28
        Me.Tx_name2b.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Tx_name2c
        '
        Me.Tx_name2c.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Tx_name2c.Location = New System.Drawing.Point(63, 95)
        Me.Tx_name2c.Name = "Tx_name2c"
        Me.Tx_name2c.Size = New System.Drawing.Size(200, 23)
        Me.Tx_name2c.TabIndex = 28
        '
        'Bt_name2D
        '
        Me.Bt_name2D.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Bt_name2D.Location = New System.Drawing.Point(76, 24)
        Me.Bt_name2D.Name = "Bt_name2D"
        Me.Bt_name2D.Size = New System.Drawing.Size(60, 30)
        Me.Bt_name2D.TabIndex = 29
        Me.Bt_name2D.Text = "削　除"
        Me.Bt_name2D.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(8, 66)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 12)
        Me.Label5.TabIndex = 33
        Me.Label5.Text = "ファイル名："
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(8, 66)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 12)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "周波数 ："
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(116, 70)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(13, 12)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "．"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(8, 100)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(47, 12)
        Me.Label8.TabIndex = 34
        Me.Label8.Text = "登録名："
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel2.Controls.Add(Me.Bt_name1D)
        Me.Panel2.Controls.Add(Me.Bt_name1)
        Me.Panel2.Controls.Add(Me.CSV_FileName)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Location = New System.Drawing.Point(2, 6)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(296, 90)
        Me.Panel2.TabIndex = 35
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(8, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(130, 12)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "CSV ファイルの作成・削除"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel3.Controls.Add(Me.Bt_name2C)
        Me.Panel3.Controls.Add(Me.Tx_name2b)
        Me.Panel3.Controls.Add(Me.Tx_name2c)
        Me.Panel3.Controls.Add(Me.Tx_name2a)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.Bt_name2D)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.Bt_name2)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Location = New System.Drawing.Point(2, 102)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(296, 137)
        Me.Panel3.TabIndex = 36
        '
        'Bt_name2C
        '
        Me.Bt_name2C.BackColor = System.Drawing.Color.White
        Me.Bt_name2C.Location = New System.Drawing.Point(144, 24)
        Me.Bt_name2C.Name = "Bt_name2C"
        Me.Bt_name2C.Size = New System.Drawing.Size(66, 30)
        Me.Bt_name2C.TabIndex = 35
        Me.Bt_name2C.Text = "枠内クリア"
        Me.Bt_name2C.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(181, 70)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(31, 13)
        Me.Label9.TabIndex = 34
        Me.Label9.Text = "MHz"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(157, 12)
        Me.Label4.TabIndex = 34
        Me.Label4.Text = "受信周波数データの登録・削除"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Location = New System.Drawing.Point(2, 99)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(298, 68)
        Me.Panel4.TabIndex = 36
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel5.Controls.Add(Me.Tx_P01)
        Me.Panel5.Controls.Add(Me.Tx_P03)
        Me.Panel5.Controls.Add(Me.Tx_P02)
        Me.Panel5.Location = New System.Drawing.Point(2, 2)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(294, 64)
        Me.Panel5.TabIndex = 36
        '
        'Tx_P01
        '
        Me.Tx_P01.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tx_P01.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Tx_P01.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tx_P01.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Tx_P01.Location = New System.Drawing.Point(4, 39)
        Me.Tx_P01.Name = "Tx_P01"
        Me.Tx_P01.Size = New System.Drawing.Size(38, 16)
        Me.Tx_P01.TabIndex = 0
        Me.Tx_P01.Text = "FM"
        Me.Tx_P01.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Tx_P03
        '
        Me.Tx_P03.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tx_P03.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Tx_P03.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tx_P03.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Tx_P03.Location = New System.Drawing.Point(3, 6)
        Me.Tx_P03.Name = "Tx_P03"
        Me.Tx_P03.Size = New System.Drawing.Size(288, 13)
        Me.Tx_P03.TabIndex = 0
        Me.Tx_P03.Text = "東京コントロール　北関東"
        Me.Tx_P03.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Tx_P02
        '
        Me.Tx_P02.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tx_P02.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Tx_P02.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tx_P02.Font = New System.Drawing.Font("ＭＳ ゴシック", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Tx_P02.Location = New System.Drawing.Point(51, 26)
        Me.Tx_P02.Name = "Tx_P02"
        Me.Tx_P02.Size = New System.Drawing.Size(208, 32)
        Me.Tx_P02.TabIndex = 0
        Me.Tx_P02.Text = "000.0000 MHz"
        Me.Tx_P02.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(310, 280)
        Me.TabControl1.TabIndex = 37
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.Panel4)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(302, 254)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "設　定"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.Panel3)
        Me.TabPage2.Controls.Add(Me.Panel2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(302, 254)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "登　録"
        '
        'ChBox1
        '
        Me.ChBox1.AutoSize = True
        Me.ChBox1.Location = New System.Drawing.Point(10, 613)
        Me.ChBox1.Name = "ChBox1"
        Me.ChBox1.Size = New System.Drawing.Size(79, 16)
        Me.ChBox1.TabIndex = 256
        Me.ChBox1.Text = "前面に出す"
        Me.ChBox1.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(310, 633)
        Me.Controls.Add(Me.ChBox1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox3)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(326, 672)
        Me.MinimumSize = New System.Drawing.Size(326, 672)
        Me.Name = "Form1"
        Me.Text = "M-02 制御ソフト(A)"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Bt_COM As System.Windows.Forms.Button
    Friend WithEvents SerialPort1 As PolledSerialPort
    Friend WithEvents Tx_COM As System.Windows.Forms.TextBox
    Friend WithEvents ListFile As System.Windows.Forms.ListBox
    Friend WithEvents ListData As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents sw2 As System.Windows.Forms.Button
    Friend WithEvents sw1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents op2r As System.Windows.Forms.TextBox
    Friend WithEvents op2f As System.Windows.Forms.TextBox
    Friend WithEvents op1r As System.Windows.Forms.TextBox
    Friend WithEvents op1f As System.Windows.Forms.TextBox
    Friend WithEvents op2 As System.Windows.Forms.Button
    Friend WithEvents op1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents sw3 As System.Windows.Forms.Button
    Friend WithEvents sw4 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents flag3 As System.Windows.Forms.Label
    Friend WithEvents End3_1 As System.Windows.Forms.Label
    Friend WithEvents End3 As System.Windows.Forms.Label
    Friend WithEvents End2 As System.Windows.Forms.Label
    Friend WithEvents End1 As System.Windows.Forms.Label
    Friend WithEvents Hz_R As System.Windows.Forms.Label
    Friend WithEvents Hz_F As System.Windows.Forms.Label
    Friend WithEvents Flag2 As System.Windows.Forms.Label
    Friend WithEvents Flag1 As System.Windows.Forms.Label
    Friend WithEvents T2C2 As System.Windows.Forms.Label
    Friend WithEvents T2C1 As System.Windows.Forms.Label
    Friend WithEvents Lb_com3 As System.Windows.Forms.Label
    Friend WithEvents Lb_com2 As System.Windows.Forms.Label
    Friend WithEvents Lb_com1 As System.Windows.Forms.Label
    Friend WithEvents Bt_name1 As System.Windows.Forms.Button
    Friend WithEvents CSV_FileName As System.Windows.Forms.TextBox
    Friend WithEvents Bt_name1D As System.Windows.Forms.Button
    Friend WithEvents Bt_name2 As System.Windows.Forms.Button
    Friend WithEvents Tx_name2a As System.Windows.Forms.TextBox
    Friend WithEvents Tx_name2b As System.Windows.Forms.TextBox
    Friend WithEvents Tx_name2c As System.Windows.Forms.TextBox
    Friend WithEvents Bt_name2D As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents FileName2 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Bt_name2C As System.Windows.Forms.Button
    Friend WithEvents FileName As System.Windows.Forms.Label
    Friend WithEvents Data2 As System.Windows.Forms.Label
    Friend WithEvents Data1 As System.Windows.Forms.Label
    Friend WithEvents Lb_Henkan2 As System.Windows.Forms.Label
    Friend WithEvents Lb_Henkan As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Tx_P02 As System.Windows.Forms.TextBox
    Friend WithEvents Tx_P01 As System.Windows.Forms.TextBox
    Friend WithEvents Tx_P03 As System.Windows.Forms.TextBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Lb_N2 As System.Windows.Forms.Label
    Friend WithEvents Lb_N1 As System.Windows.Forms.Label
    Friend WithEvents Tx_P04 As System.Windows.Forms.TextBox
    Friend WithEvents Bt_Data_UP As System.Windows.Forms.Button
    Friend WithEvents Bt_Data_DOWN As System.Windows.Forms.Button
    Friend WithEvents Lb_DataCount As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Bt_File_DOWN As System.Windows.Forms.Button
    Friend WithEvents Bt_File_UP As System.Windows.Forms.Button
    Friend WithEvents Lb_Data_a As System.Windows.Forms.Label
    Friend WithEvents op3 As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents op3r As System.Windows.Forms.TextBox
    Friend WithEvents op3f As System.Windows.Forms.TextBox
    Friend WithEvents ChBox1 As System.Windows.Forms.CheckBox
End Class
