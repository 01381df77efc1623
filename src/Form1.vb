' Controls a radio through a serial port and keeps lists of stored frequencies in CSV files under
' a "data" folder. Outgoing commands are built as hex-digit strings in Lb_Henkan or Lb_Henkan2 and
' turned into bytes by 文字列の送信１ or 文字列の送信２. Incoming bytes go from the DataReceived thread to
' Rx_Main, which collects FD-terminated frames, decodes frequency, mode or volume by header, and
' sends the next request. Most state between calls lives in the Text of form controls (Flag1,
' Flag2, Data1, Data2, T2C1, T2C2, Lb_DataCount), so those texts must keep the exact values the
' comparisons expect. Selecting a CSV file loads its rows into DSP1 and ListData in the same
' order, and every selection, step key or row delete relies on that shared row index.
Imports System.IO

Public Class Form1

    ''' <summary>
    ''' Row table of the selected CSV file, filled by ファイル内データ表示. Column 0 holds the part before the
    ''' point, padded left to 4 digits. Column 1 holds the part after it, padded right to 4 digits.
    ''' Column 2 holds the name. Row u matches item u of ListData, so a ListData.SelectedIndex can
    ''' index it directly.
    ''' </summary>
    Private DSP1(,) As String

    'Serial port receive event delegate.
    '（シリアルポートの受信イベントデリゲート用）
    Delegate Sub MyDelegate(ByVal RxData As Integer)

    '---------------------------------------------------
    'Form1_Load
    '---------------------------------------------------
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '-----------------<< 文字列の初期化 >>----------------
        Lb_com1.Text = 0   '設定シリアルポート数
        ' Lb_com1, set just above to 0, is the port count Timer1 compares against, so the first
        ' tick that finds any port fills ListBox1.
        Lb_com2.Text = 0   '確認用アクティブシリアルポート数
        Lb_com3.Text = 0   '選択されたシリアルポート名
        ' The button image is read from the images folder under the startup path. Bt_COM_Click and
        ' Timer2_Tick swap S_on/S_off here and dispose the image they replace.
        Bt_COM.Image = System.Drawing.Bitmap.FromFile(Application.StartupPath & "/images/S_off.gif")
        Lb_Henkan.Text = ""            'IC-R6制御用に、工程１で変換された文字列を格納
        Lb_Henkan2.Text = ""           'IC-R6制御用に、工程２で変換された文字列を格納
        ' Both flags at "0" start Rx_Main waiting for the first byte of a frame header.
        Flag1.Text = 0                 '受信工程フラグ：０＝FD待ち １＝FD受信後
        Flag2.Text = 0                 '受信工程フラグ：０＝FEFE7EE0待ち １＝FEFE7EE0受信後
        Hz_F.Text = "0000"             '受信周波数表示用
        Hz_R.Text = "0000"             '受信周波数表示用
        End1.Text = ""                 '選択した種類（AM、FM、WFM）表示用
        End2.Text = ""                 '受信周波数表示用。単位 MHz
        End3.Text = ""                 '受信した音量を表示（00〜39）
        End3_1.Text = "0"              '受信した音量を表示（0〜39）
        ' T2C1 counts Timer2 ticks with no reply, and T2C2 becomes "1" once Rx_Main sees a reply.
        ' Timer2_Tick reads both as integers, so they must stay numeric text.
        T2C1.Text = "0"                'T２所要時間を計測（単位：200msec）
        T2C2.Text = "0"                'R1タイムアウト時に使用
        Data1.Text = ""                '受信データの一文字
        Data2.Text = ""                '受信データを全部としてここに格納
        ファイル名表示()  'ファイル名表示

        ' These texts are the keys sw4_Click compares against, so each must match the strings
        ' there character for character, or sw4 sends nothing for that item.
        ComboBox1.Items.Add("ﾄｰﾝｽｹﾙﾁ OFF")
        ComboBox1.Items.Add("ﾄｰﾝスｽｹﾙﾁ ON")
        ComboBox1.Items.Add("逆ﾄｰﾝｽｹﾙﾁ ON")
        ComboBox1.Items.Add("DTCSｺｰﾄﾞｽｹﾙﾁ OFF")
        ComboBox1.Items.Add("DTCSｺｰﾄﾞｽｹﾙﾁ ON")
        ComboBox1.Items.Add("逆DTCSｺｰﾄﾞｽｹﾙﾁ ON")
        ComboBox1.Items.Add("ﾎﾞｲｽｽｹﾙﾁC OFF")
        ComboBox1.Items.Add("ﾎﾞｲｽｽｹﾙﾁC ON")
        ComboBox1.Items.Add("空線ｷｬﾝｾﾗｰ OFF")
        ComboBox1.Items.Add("空線ｷｬﾝｾﾗｰ(T1) ON")
        ComboBox1.Items.Add("空線ｷｬﾝｾﾗｰ(T2) ON")
        ComboBox1.Items.Add("空線ｷｬﾝｾﾗｰ ON")
        ' DropDownList keeps ComboBox1.Text to one of the items above, so sw4_Click never sees
        ' typed text.
        ComboBox1.DropDownStyle = ComboBoxStyle.DropDownList
        ComboBox1.SelectedIndex = 0

        Tx_P03.Text = ""
        ' Holds the last row index of the loaded file, not the row count; see ファイル内データ表示.
        Lb_DataCount.Text = 0

        'キーイベントを使用する場合
        KeyPreview = True

        ' Setting this fires ChBox1_CheckedChanged if the value changes, which keeps TopMost in
        ' step with the box.
        ChBox1.Checked = True
        TopMost = True

    End Sub
    
    '--------------------------------------------------------------------
    '<処理名>
    '   受信動作処理
    '<機能>
    '   シリアルポートの受信処理を行う
    '<引数>
    '   なし
    '<戻り値>
    '   なし
    '<機能説明>
    '   500ms間隔で処理
    '<備考>
    '   なし
    '--------------------------------------------------------------------
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Room for 31 port names, indices 0 to 30, one per name reported by the system.
        Dim Port(30) As String      'シリアルポート取得配列
        Dim CntSet As Integer = 0   'PC認識のシリアルポート数カウンタ
        Dim CntAc As Integer = 0    'アクティブシリアルポート数カウンタ

        'ComPortが変化した場合,ComboBoxをリフレッシュする
        CntAc = Lb_com1.Text

        'アクティブなシリアルポート数をカウントするコード
        For Each NewPort As String In My.Computer.Ports.SerialPortNames
            ' Each name passes through Lb_com2, so after the loop Lb_com2 shows the last name
            ' reported.
            Lb_com2.Text = NewPort
            Port(CntSet) = Lb_com2.Text   'アクティブなポート名を取得
            CntSet = CntSet + 1           '実測ポート数をカウントする
        Next
        ' Stored for the next tick. The value read into CntAc above is the count from the previous
        ' tick.
        Lb_com1.Text = CntSet

        'アクティブなシリアルポート数をリストボックスに反映させる
        If CntAc = CntSet Then Exit Sub    '変化なしの場合は終了する
        ' Only the number of ports is compared. If COM3 is replaced by COM4 between ticks, the
        ' count stays 1 → 1 and ListBox1 keeps the old name.
        If CntSet = 0 Then                 'ポートがない場合はクリアする
            ListBox1.Items.Clear()
        Else
            ListBox1.Items.Clear()
            For n As Integer = 0 To CntSet - 1
                ListBox1.Items.Add(Port(n))
            Next
        End If

    End Sub
    '--------------------------------------------------------------------
    'End Private Sub Timer1_Tick
    '--------------------------------------------------------------------

    'ユーザーがシリアルポートを選択した場合、そのポート名を、Lb_com3に格納する
    Private Sub ListBox1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseClick
        ' Lb_com3 is what Bt_COM_Click uses as the port name. Until the user clicks a name it
        ' still holds the "0" set in Form1_Load.
        Lb_com3.Text = ListBox1.Text
    End Sub

    '---------------------------------------------------
    'COM ボタン　クリック処理（受信スタート）
    '---------------------------------------------------
    Private Sub Bt_COM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_COM.Click

        ' Name, speed and parity are applied on every open, so picking another port in ListBox1
        ' takes effect at the next click.
        If SerialPort1.IsOpen = False Then
            SerialPort1.PortName = Lb_com3.Text
            SerialPort1.BaudRate = "9600"             '通信速度
            SerialPort1.Parity = IO.Ports.Parity.None '通信パリティ（パリティなし）

            ' The "on" image is set before Open and restored in the Catch if Open fails. Each image
            ' replaced is disposed, which releases its file and GDI handle.
            Bt_COM.Image.Dispose()
            Bt_COM.Image = System.Drawing.Bitmap.FromFile(Application.StartupPath & "/images/S_on.gif")

            Try
                SerialPort1.Open()
                Tx_COM.Text = Lb_com3.Text & " 接続中"
                T2C2.Text = "0"
                ' T2C2 is reset first so that only a reply after this open stops Timer2. Otherwise
                ' Timer2 closes the port after its tenth tick.
                Timer2.Enabled = True

                ' First request after opening. Its reply is handled by Rx_Main state 1, whose own
                ' request leads to state 2 and then state 3, so one click fills frequency, mode
                ' and volume in turn.
                Lb_Henkan2.Text = "FEFE7EE003FD"
                文字列の送信２()

            Catch ex As Exception
                MessageBox.Show(ex.Message, "エラー")
                Bt_COM.Image.Dispose()
                Bt_COM.Image = System.Drawing.Bitmap.FromFile(Application.StartupPath & "/images/S_off.gif")
            End Try

        ElseIf SerialPort1.IsOpen = True Then
            ' The image is switched before Close, and Tx_COM is cleared only if Close succeeds.
            Bt_COM.Image.Dispose()
            Bt_COM.Image = System.Drawing.Bitmap.FromFile(Application.StartupPath & "/images/S_off.gif")

            Try
                SerialPort1.Close()
                Tx_COM.Text = ""
            Catch ex As Exception
                MessageBox.Show(ex.Message, "エラー")
            End Try

        End If

    End Sub
    '---------------------------------------------------
    'End Private Sub Bt_COM_Click
    '---------------------------------------------------

    '文字列を8bitバイト変換して送信（Lb_Henkan）
    Private Sub 文字列の送信１()
        ' Packs the hex-digit string in Lb_Henkan two characters per byte, e.g. "FEFE7EE003FD" (12
        ' chars) becomes the 6 bytes FE FE 7E E0 03 FD, and writes them in one call.
        Dim WData As String = Lb_Henkan.Text
        Dim WLength As Integer = WData.Length
        ' "/" divides as Double and the result is rounded into Integer; even lengths divide
        ' exactly. An empty string gives Cnt 0 and a zero-length DataBuf.
        Dim Cnt As Integer = WLength / 2
        Dim DataBuf(Cnt - 1) As Byte  'データバッファサイズの確保
        Dim Pos As Integer = 0

        For sin As Integer = 0 To Cnt - 1
            Dim S As String = WData.Substring(Pos, 2)
            ' Each pair is read as base 16, so the value is 0–255 and fits a Byte. A character
            ' that is not a hex digit throws here, outside the Try, back to the caller.
            Dim m As Byte = Convert.ToInt32(S, 16)
            DataBuf(sin) = m
            Pos = Pos + 2
        Next

        ' Any write failure, including writing while the port is closed, is swallowed, so callers
        ' get no sign that a command was not sent.
        Try
            SerialPort1.Parity = IO.Ports.Parity.None  'パリティなし
            Dim iOffset As Integer = 0                 '送信バッファのオフセット
            Dim iSendSize As Integer = DataBuf.Length  '送信サイズ
            SerialPort1.Write(DataBuf, iOffset, iSendSize)

        Catch ex As Exception
        End Try
    End Sub

    '文字列を8bitバイト変換して送信（Lb_Henkan2）
    Private Sub 文字列の送信２()
        ' Same packing as 文字列の送信１, but reads Lb_Henkan2. All fixed requests and replies in this
        ' form go through this copy, while frequency frames go through 文字列の送信１.
        Dim WData As String = Lb_Henkan2.Text
        Dim WLength As Integer = WData.Length
        Dim Cnt As Integer = WLength / 2
        Dim DataBuf(Cnt - 1) As Byte  'データバッファサイズの確保
        Dim Pos As Integer = 0

        For sin As Integer = 0 To Cnt - 1
            Dim S As String = WData.Substring(Pos, 2)
            Dim m As Byte = Convert.ToInt32(S, 16)
            DataBuf(sin) = m
            Pos = Pos + 2
        Next

        Try
            SerialPort1.Parity = IO.Ports.Parity.None  'パリティなし
            Dim iOffset As Integer = 0                 '送信バッファのオフセット
            Dim iSendSize As Integer = DataBuf.Length  '送信サイズ
            SerialPort1.Write(DataBuf, iOffset, iSendSize)

        Catch ex As Exception
        End Try
    End Sub

    '---------------------------------------------------
    'シリアルポート受信イベント
    '---------------------------------------------------
    Private Sub SerialPort1_DataReceived(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        ' DataReceived is raised on a thread other than the UI thread. Each call reads only what
        ' is buffered at that moment, and later bytes raise the event again.
        Dim DataBuf As Byte()   '受信データバッファ用
        Dim RxSize As Integer   '受信データサイズ

        ' Rx_Main touches form controls, so each byte is passed through BeginInvoke to the UI
        ' thread. The calls are queued in arrival order and not waited for, so a Close on the UI
        ' thread never waits on this thread while this thread waits on the UI thread.
        Dim MyDele As MyDelegate = New MyDelegate(AddressOf Rx_Main)
        RxSize = SerialPort1.BytesToRead   'バッファにある文字数を取得
        ' If BytesToRead is 0, this gives an empty array and the loop below queues nothing.
        ReDim DataBuf(RxSize - 1)          '受信用バッファサイズの確保

        Try
            'バッファに着信データをすべて読み込み後DataBufに格納
            SerialPort1.Read(DataBuf, 0, RxSize)

            For n As Integer = 0 To DataBuf.Length - 1
                Me.BeginInvoke(MyDele, DataBuf(n))
            Next n

        Catch ex As Exception
        End Try
    End Sub
    '---------------------------------------------------
    'End Private Sub SerialPort1_DataReceived
    '---------------------------------------------------

    Private Sub 周波数表示()
        ' Rebuilds the frequency from the hex digits collected in Data2, which must hold at least
        ' 10 characters. Digits are read from the end backwards in pairs. For Data2 "0000502001",
        ' sdd(0..7) are 1,0,0,2,0,5,0,0. sdd(1) is "0", so the Else branch gives "120.5000 MHz".
        Dim SD1 As String = Data2.Text
        Dim sdd(9) As String

        sdd(0) = SD1.Substring(9, 1)
        sdd(1) = SD1.Substring(8, 1)
        sdd(2) = SD1.Substring(7, 1)
        sdd(3) = SD1.Substring(6, 1)
        sdd(4) = SD1.Substring(5, 1)
        sdd(5) = SD1.Substring(4, 1)
        sdd(6) = SD1.Substring(3, 1)
        sdd(7) = SD1.Substring(2, 1)
        sdd(8) = SD1.Substring(1, 1)
        sdd(9) = SD1.Substring(0, 1)

        ' A "1" in sdd(1) means a fourth digit before the point. For "0000502010" this branch
        ' gives "1020.500 MHz", so only three digits follow the point.
        If sdd(1) = "1" Then
            End2.Text = sdd(1) & sdd(0) & sdd(3) & sdd(2) & "." & sdd(5) & sdd(4) & sdd(7) & " MHz"
        Else
            End2.Text = sdd(0) & sdd(3) & sdd(2) & "." & sdd(5) & sdd(4) & sdd(7) & sdd(6) & " MHz"
        End If

    End Sub

    ''' <summary>
    ''' Copies mode, frequency and volume into the panel texts. Tx_P03, the memory name, is set
    ''' elsewhere and left unchanged here.
    ''' </summary>
    Private Sub テキスト表示()
        Dim str(4) As String

        str(1) = End1.Text  'AM、FM、WFM
        str(2) = End2.Text  '000.0000 MHz
        str(3) = End3.Text  '00/39
        str(4) = "音量： " & str(3)

        Tx_P01.Text = str(1)
        Tx_P02.Text = str(2)
        Tx_P04.Text = str(4)

    End Sub


    '---------------------------------------------------
    'シリアルポート受信メイン処理
    '---------------------------------------------------
    Private Sub Rx_Main(ByVal SP1Data As Integer)
        ' Runs on the UI thread once per received byte, in arrival order. Data1 collects the
        ' current frame as hex text. Flag2 holds which reply is being read: 0 means header not yet
        ' matched, 1 frequency, 2 mode, 3 volume, 4 the FB header. Data2 collects the payload
        ' after a matched header.
        Dim RX_Byte As Byte      '受信データ（SP1Dataの変換用）
        Dim RX_HEX As String     '受信データ（CSDに代入）を文字列に変換

        ' Flag1 "1" means the previous byte was FD, so this byte starts a new frame and all
        ' per-frame text is cleared first.
        If Flag1.Text = "1" Then
            Data1.Text = ""
            Flag1.Text = "0"
            Flag2.Text = "0"
            Data2.Text = ""
        End If

        RX_Byte = SP1Data
        ' Hex drops leading zeros, e.g. 0x0E gives "E". Padding to "0E" keeps each byte two
        ' characters, so Data1 lines up with the fixed header strings.
        RX_HEX = Hex(RX_Byte)  '１バイトを１文字に変換
        RX_HEX = RX_HEX.PadLeft(2, "0"c)

        ' Data1 grows in every state, but it is compared only while Flag2 is "0".
        Data1.Text = Data1.Text & RX_HEX

        '-----------------
        If Flag2.Text = "0" Then
            ' A header is recognised only when Data1 equals it exactly. The 5-byte prefix
            ' "FEFEE07E14" matches nothing, so the sixth byte is still collected before
            ' "FEFEE07E1401" can match. A frame whose header never matches sits in state 0 until
            ' its FD.
            If Data1.Text = "FEFE007E00" Then   '受信開始
                Flag2.Text = "1"
            ElseIf Data1.Text = "FEFEE07E03" Then  'A:FEFE7EE003FD   102MHz
                Flag2.Text = "1"
            ElseIf Data1.Text = "FEFE007E01" Then  'B:FEFE7EE003FD
                Flag2.Text = "2"
            ElseIf Data1.Text = "FEFEE07E04" Then
                Flag2.Text = "2"
            ElseIf Data1.Text = "FEFEE07E1401" Then
                Flag2.Text = "3"
            ElseIf Data1.Text = "FEFEE07EFB" Then
                Flag2.Text = "4"
            End If

        ElseIf Flag2.Text = "1" Then   '周波数受信待ち
            ' Any byte in state 1 tells Timer2_Tick that a reply arrived, which stops the no-reply
            ' timeout.
            T2C2.Text = "1"            'R1タイムアウト

            ' FD ends the payload. The frequency is shown, and the next request is sent. Its reply
            ' comes back as state 2.
            If RX_HEX = "FD" Then      '周波数表示
                周波数表示()
                Lb_Henkan2.Text = "FEFE7EE004FD"
                文字列の送信２()
            Else
                Data2.Text = Data2.Text & RX_HEX
            End If

        ElseIf Flag2.Text = "2" Then   'AM,FM,WFM 受信待ち


            ' Data2 is checked before the current byte is added. Trace for bytes 02, 01, FD: 02 is
            ' appended, 01 is appended to give "0201", then at FD Data2 matches, End1 becomes "AM"
            ' and the FD is not appended.
            If Data2.Text = "0201" Then   'AM：0201
                End1.Text = "AM"

            ElseIf Data2.Text = "0501" Then  'FM：0501
                End1.Text = "FM"
            ElseIf Data2.Text = "0601" Then  'WFM：0601
                End1.Text = "WFM"
            Else
                Data2.Text = Data2.Text & RX_HEX
            End If

            ' At the end of the mode reply the panel is refreshed and the next request is sent.
            ' Its reply comes back as state 3.
            If RX_HEX = "FD" Then      '受信完了
                テキスト表示()
                'A:モード同時
                Lb_Henkan2.Text = "FEFE7EE01401FD"
                文字列の送信２()
            End If

        ElseIf Flag2.Text = "3" Then   '音量受信待ち

            ' Volume bytes are collected until FD. 音量表示 then matches the whole Data2 text, e.g.
            ' "0064".
            If RX_HEX = "FD" Then      '受信完了
                音量表示()
                テキスト表示()
            Else
                Data2.Text = Data2.Text & RX_HEX
            End If

        ElseIf Flag2.Text = "4" Then
            ' For the "FEFEE07EFB" header, only the closing FD matters. It triggers the same
            ' request state 1 sends, and the reply to it is then read as state 2.
            If RX_HEX = "FD" Then
                Lb_Henkan2.Text = "FEFE7EE004FD"
                文字列の送信２()
            Else

            End If

        End If

        ' Checked after the state logic, so the FD byte is handled by its state before the next
        ' byte resets the frame.
        If RX_HEX = "FD" Then Flag1.Text = "1"

    End Sub
    '---------------------------------------------------
    'End Private Sub Rx_Main
    '---------------------------------------------------

    'ファイル表示
    Private Sub ファイル名表示()
        ' Lists the files in "data", relative to the current directory. ListFile.Text later names
        ' the file joined to "data/" elsewhere.
        ListFile.Items.Clear()  'ファイルのリストBoxをクリア
        Dim DIRpath As System.IO.DirectoryInfo = New System.IO.DirectoryInfo("data")
        Me.ListFile.Items.AddRange(DIRpath.GetFiles())
    End Sub

    'ファイル内データ表示
    Private Sub ファイル内データ表示()
        ' Reads the CSV in two passes, both as Shift_JIS. The first pass counts rows and takes the
        ' field count of the last row, so DSP1 can be sized. The second pass fills DSP1 and
        ' ListData row by row.
        Dim f As String = FileName.Text
        Dim fL As String = "data/" & f
        Dim Line() As String    '読み込み用バッファ（一行分）
        Dim Dsp As String       '表示（ListData.Items.Add用）

        'csvファイルを読み込む
        Dim parser As New Microsoft.VisualBasic.FileIO.TextFieldParser(fL, System.Text.Encoding.GetEncoding("Shift_JIS"))
        Try
            parser.SetDelimiters(",")

            Dim r As Integer = 0  '行数
            Dim s As Integer = 0  '列数

            Do Until parser.EndOfData = True
                Line = parser.ReadFields() '読み込み

                s = Line.Length
                r = r + 1

            Loop

            parser.Close()
            ' r becomes the last row index: 3 rows give r = 2, and an empty file gives -1.
            ' Lb_DataCount keeps this index for DataDOWN.
            r = r - 1
            Lb_DataCount.Text = r

            s = s - 1

            ' DSP1 gets r+1 rows and s+1 columns. Only columns 0 to 2 are filled below.
            ReDim DSP1(r, s)
            Dim u As Integer = 0


            parser = New Microsoft.VisualBasic.FileIO.TextFieldParser(fL, System.Text.Encoding.GetEncoding("Shift_JIS"))
            parser.SetDelimiters(",")

            Dim v As Integer = 0

            Do Until parser.EndOfData = True
                Line = parser.ReadFields() '読み込み

                ' Row "120,5,name" is stored as "0120", "5000", "name". Padding here means rows
                ' written by Bt_name2_Click with 3 fraction digits still read as 4.
                For v = 0 To s
                    If v = 0 Then
                        Line(v) = Line(v).PadLeft(4, "0"c)
                        DSP1(u, v) = Line(v)
                    ElseIf v = 1 Then
                        Line(v) = Line(v).PadRight(4, "0"c)
                        DSP1(u, v) = Line(v)
                    ElseIf v = 2 Then
                        DSP1(u, v) = Line(v)
                    End If
                Next

                Dsp = "[" & DSP1(u, 0) & "." & DSP1(u, 1) & "MHz]　" & DSP1(u, 2)
                ListData.Items.Add(Dsp)
                u = u + 1

            Loop

        Catch ex As Exception
            ' A row with too few fields, or a line that is not CSV, ends the reading here. No part
            ' of the list stays, so no row deletion rewrites the file from a part of it.
            ListData.Items.Clear()
            MessageBox.Show(ex.Message, "エラー")
        Finally
            parser.Close()
        End Try
    End Sub
    'End Private Sub ファイル内データ表示()

    'ファイル内選択押下
    'Event MouseClick - ComboBox, ListBox, TabControl, TreeView, etc.
    Private Sub ListFile_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListFile.MouseClick
        ' Clicks on empty space leave SelectedIndex at -1, and nothing changes.
        Dim SelNum As Integer = ListFile.SelectedIndex
        If SelNum = -1 Then Exit Sub

        Dim FN As String = ListFile.Text
        FileName.Text = FN
        FileName2.Text = "選択中のファイル：　" & FN
        ListData.Items.Clear()  'データをクリア
        ファイル内データ表示()
        Tx_P03.Text = ""
    End Sub

    'ファイル内データ選択
    Private Sub ListData_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListData.MouseClick
        Dim SelNum As Integer = ListData.SelectedIndex
        If SelNum = -1 Then Exit Sub

        ' ListData and DSP1 share row order, so the clicked index selects the matching stored
        ' frequency.
        Hz_F.Text = DSP1(SelNum, 0)      '受信周波数小数点より前
        Hz_R.Text = DSP1(SelNum, 1)      '受信周波数小数点より後
        周波数を文字列化()
        文字列の送信１()
        'A:モード同時送信
        Lb_Henkan2.Text = "FEFE7EE003FD"
        文字列の送信２()

        ' Strips ".csv" for display, so "air.csv" shows as "air".
        Dim FN As String = ListFile.Text
        Dim FN2 As String = FN.Replace(".csv", "")

        Lb_N1.Text = FN2
        Lb_N2.Text = DSP1(SelNum, 2)


        Tx_P03.Text = FN2 & "　" & DSP1(SelNum, 2)
    End Sub

    'Hz_F,Hz_R 周波数文字列に変換
    Private Sub 周波数を文字列化()
        Dim S1 As String = Hz_F.Text
        S1 = S1.PadLeft(4, "0"c)
        Dim S2 As String = Hz_R.Text
        S2 = S2.PadRight(4, "0"c)

        ' Worked example: Hz_F "120", Hz_R "5" become S1 "0120" and S2 "5000". Hz(4)Hz(7) = "00",
        ' Hz(6)Hz(5) = "50", Hz(1)Hz(0) = "20", Hz(3)Hz(2) = "01". So Lb_Henkan becomes
        ' "FEFE7EE0050000502001FD": the eight digits as pairs in reverse order after "00". 周波数表示
        ' undoes the same order.
        Dim Hz(8) As String
        Hz(0) = S1.Substring(3, 1)
        Hz(1) = S1.Substring(2, 1)
        Hz(2) = S1.Substring(1, 1)
        Hz(3) = S1.Substring(0, 1)
        Hz(4) = S2.Substring(2, 1)
        Hz(5) = S2.Substring(1, 1)
        Hz(6) = S2.Substring(0, 1)
        Hz(7) = S2.Substring(3, 1)

        'A:モード同時送信
        Lb_Henkan.Text = "FEFE7EE005" & "00" & Hz(4) & Hz(7) & Hz(6) & Hz(5) & Hz(1) & Hz(0) & Hz(3) & Hz(2) & "FD"
    End Sub

    '通信停止
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'A:モード同時開始
        Lb_Henkan2.Text = "FEFE7EE01401FD"
        
        文字列の送信２()
    End Sub

    '音量表示
    Private Sub 音量表示()
        ' Maps the four-digit text collected in Data2 to a step 0–39. A value not in the table
        ' leaves End3 and End3_1 unchanged. 音量変更 holds the same table in reverse, so both must be
        ' edited together.
        Dim SD1 As String = Data2.Text
        If SD1 = "0000" Then
            End3.Text = "00/39"
            End3_1.Text = "0"
        ElseIf SD1 = "0006" Then
            End3.Text = "01/39"
            End3_1.Text = "1"
        ElseIf SD1 = "0013" Then
            End3.Text = "02/39"
            End3_1.Text = "2"
        ElseIf SD1 = "0019" Then
            End3.Text = "03/39"
            End3_1.Text = "3"
        ElseIf SD1 = "0026" Then
            End3.Text = "04/39"
            End3_1.Text = "4"
        ElseIf SD1 = "0032" Then
            End3.Text = "05/39"
            End3_1.Text = "5"
        ElseIf SD1 = "0038" Then
            End3.Text = "06/39"
            End3_1.Text = "6"
        ElseIf SD1 = "0045" Then
            End3.Text = "07/39"
            End3_1.Text = "7"
        ElseIf SD1 = "0051" Then
            End3.Text = "08/39"
            End3_1.Text = "8"
        ElseIf SD1 = "0058" Then
            End3.Text = "09/39"
            End3_1.Text = "9"
        ElseIf SD1 = "0064" Then
            End3.Text = "10/39"
            End3_1.Text = "10"
        ElseIf SD1 = "0070" Then
            End3.Text = "11/39"
            End3_1.Text = "11"
        ElseIf SD1 = "0077" Then
            End3.Text = "12/39"
            End3_1.Text = "12"
        ElseIf SD1 = "0083" Then
            End3.Text = "13/39"
            End3_1.Text = "13"
        ElseIf SD1 = "0090" Then
            End3.Text = "14/39"
            End3_1.Text = "14"
        ElseIf SD1 = "0096" Then
            End3.Text = "15/39"
            End3_1.Text = "15"
        ElseIf SD1 = "0102" Then
            End3.Text = "16/39"
            End3_1.Text = "16"
        ElseIf SD1 = "0109" Then
            End3.Text = "17/39"
            End3_1.Text = "17"
        ElseIf SD1 = "0115" Then
            End3.Text = "18/39"
            End3_1.Text = "18"
        ElseIf SD1 = "0122" Then
            End3.Text = "19/39"
            End3_1.Text = "19"
        ElseIf SD1 = "0128" Then
            End3.Text = "20/39"
            End3_1.Text = "20"
        ElseIf SD1 = "0134" Then
            End3.Text = "21/39"
            End3_1.Text = "21"
        ElseIf SD1 = "0141" Then
            End3.Text = "22/39"
            End3_1.Text = "22"
        ElseIf SD1 = "0147" Then
            End3.Text = "23/39"
            End3_1.Text = "23"
        ElseIf SD1 = "0154" Then
            End3.Text = "24/39"
            End3_1.Text = "24"
        ElseIf SD1 = "0160" Then
            End3.Text = "25/39"
            End3_1.Text = "25"
        ElseIf SD1 = "0166" Then
            End3.Text = "26/39"
            End3_1.Text = "26"
        ElseIf SD1 = "0173" Then
            End3.Text = "27/39"
            End3_1.Text = "27"
        ElseIf SD1 = "0179" Then
            End3.Text = "28/39"
            End3_1.Text = "28"
        ElseIf SD1 = "0186" Then
            End3.Text = "29/39"
            End3_1.Text = "29"
        ElseIf SD1 = "0192" Then
            End3.Text = "30/39"
            End3_1.Text = "30"
        ElseIf SD1 = "0198" Then
            End3.Text = "31/39"
            End3_1.Text = "31"
        ElseIf SD1 = "0205" Then
            End3.Text = "32/39"
            End3_1.Text = "32"
        ElseIf SD1 = "0211" Then
            End3.Text = "33/39"
            End3_1.Text = "33"
        ElseIf SD1 = "0218" Then
            End3.Text = "34/39"
            End3_1.Text = "34"
        ElseIf SD1 = "0224" Then
            End3.Text = "35/39"
            End3_1.Text = "35"
        ElseIf SD1 = "0230" Then
            End3.Text = "36/39"
            End3_1.Text = "36"
        ElseIf SD1 = "0237" Then
            End3.Text = "37/39"
            End3_1.Text = "37"
        ElseIf SD1 = "0243" Then
            End3.Text = "38/39"
            End3_1.Text = "38"
        ElseIf SD1 = "0250" Then
            End3.Text = "39/39"
            End3_1.Text = "39"
        End If
    End Sub


    '音量変更
    Private Sub 音量変更()
        ' Looks up the four-digit text for the step in End3_1, the reverse of 音量表示, and sends it.
        ' X_Data stays "0" if End3_1 is outside 0–39.
        Dim X_Data As String = 0

        If End3_1.Text = "0" Then
            X_Data = "0000"
        ElseIf End3_1.Text = "1" Then
            X_Data = "0006"
        ElseIf End3_1.Text = "2" Then
            X_Data = "0013"
        ElseIf End3_1.Text = "3" Then
            X_Data = "0019"
        ElseIf End3_1.Text = "4" Then
            X_Data = "0026"
        ElseIf End3_1.Text = "5" Then
            X_Data = "0032"
        ElseIf End3_1.Text = "6" Then
            X_Data = "0038"
        ElseIf End3_1.Text = "7" Then
            X_Data = "0045"
        ElseIf End3_1.Text = "8" Then
            X_Data = "0051"
        ElseIf End3_1.Text = "9" Then
            X_Data = "0058"
        ElseIf End3_1.Text = "10" Then
            X_Data = "0064"
        ElseIf End3_1.Text = "11" Then
            X_Data = "0070"
        ElseIf End3_1.Text = "12" Then
            X_Data = "0077"
        ElseIf End3_1.Text = "13" Then
            X_Data = "0083"
        ElseIf End3_1.Text = "14" Then
            X_Data = "0090"
        ElseIf End3_1.Text = "15" Then
            X_Data = "0096"
        ElseIf End3_1.Text = "16" Then
            X_Data = "0102"
        ElseIf End3_1.Text = "17" Then
            X_Data = "0109"
        ElseIf End3_1.Text = "18" Then
            X_Data = "0115"
        ElseIf End3_1.Text = "19" Then
            X_Data = "0122"
        ElseIf End3_1.Text = "20" Then
            X_Data = "0128"
        ElseIf End3_1.Text = "21" Then
            X_Data = "0134"
        ElseIf End3_1.Text = "22" Then
            X_Data = "0141"
        ElseIf End3_1.Text = "23" Then
            X_Data = "0147"
        ElseIf End3_1.Text = "24" Then
            X_Data = "0154"
        ElseIf End3_1.Text = "25" Then
            X_Data = "0160"
        ElseIf End3_1.Text = "26" Then
            X_Data = "0166"
        ElseIf End3_1.Text = "27" Then
            X_Data = "0173"
        ElseIf End3_1.Text = "28" Then
            X_Data = "0179"
        ElseIf End3_1.Text = "29" Then
            X_Data = "0186"
        ElseIf End3_1.Text = "30" Then
            X_Data = "0192"
        ElseIf End3_1.Text = "31" Then
            X_Data = "0198"
        ElseIf End3_1.Text = "32" Then
            X_Data = "0205"
        ElseIf End3_1.Text = "33" Then
            X_Data = "0211"
        ElseIf End3_1.Text = "34" Then
            X_Data = "0218"
        ElseIf End3_1.Text = "35" Then
            X_Data = "0224"
        ElseIf End3_1.Text = "36" Then
            X_Data = "0230"
        ElseIf End3_1.Text = "37" Then
            X_Data = "0237"
        ElseIf End3_1.Text = "38" Then
            X_Data = "0243"
        ElseIf End3_1.Text = "39" Then
            X_Data = "0250"
        End If

        ' e.g. step 10 sends "FEFE7EE014010064FD". The request that follows is answered in Rx_Main
        ' state 3, which refreshes End3 from the reply.
        Lb_Henkan2.Text = "FEFE7EE01401" & X_Data & "FD"
        文字列の送信２()

        'A:モード同時
        Lb_Henkan2.Text = "FEFE7EE01401FD"
        文字列の送信２()


    End Sub

    '音量小
    Private Sub sw1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw1.Click
        ' Steps down one and stops at 0. End3_1 is converted from text, so it must hold a number.
        Dim i As Integer = End3_1.Text

        If i = 0 Then  '最小
        Else
            i = i - 1
        End If
        End3_1.Text = i

        音量変更()
    End Sub

    '音量大
    Private Sub sw2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw2.Click
        ' Steps up one and stops at 39, the top of the 音量変更 table.
        Dim i As Integer = End3_1.Text

        If i = 39 Then  '最大
        Else
            i = i + 1
        End If
        End3_1.Text = i

        音量変更()
    End Sub

    '受信モード変更
    Private Sub sw3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw3.Click
        ' Picks the frame from the mode last decoded by Rx_Main into End1. While End1 is empty,
        ' nothing is sent.
        Dim ModeStrData As String = End1.Text

        If ModeStrData = "AM" Then
            Lb_Henkan2.Text = "FEFE7EE00605FD"  'A:150Bの場合 AM
            文字列の送信２()
        ElseIf ModeStrData = "FM" Then
            Lb_Henkan2.Text = "FEFE7EE00606FD"  'A:150Bの場合 FM
            文字列の送信２()
        ElseIf ModeStrData = "WFM" Then
            Lb_Henkan2.Text = "FEFE7EE00602FD"  'A:150Bの場合 WFM
            文字列の送信２()
        End If

    End Sub


    '実行
    Private Sub sw4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw4.Click
        ' The frame body is chosen by the exact text of the selected item. f stays 0 if no text
        ' matches, and then nothing is sent. e.g. "ﾄｰﾝｽｹﾙﾁ OFF" sends "FEFE7EE0164300FD".
        Dim ModeStrData As String = ComboBox1.Text
        Dim DataStr As String = ""
        Dim f As Byte = 0

        If ModeStrData = "ﾄｰﾝｽｹﾙﾁ OFF" Then : DataStr = "164300" : f = 1
        ElseIf ModeStrData = "ﾄｰﾝスｽｹﾙﾁ ON" Then : DataStr = "164301" : f = 1
        ElseIf ModeStrData = "逆ﾄｰﾝｽｹﾙﾁ ON" Then : DataStr = "164302" : f = 1
        ElseIf ModeStrData = "DTCSｺｰﾄﾞｽｹﾙﾁ OFF" Then : DataStr = "164B00" : f = 1
        ElseIf ModeStrData = "DTCSｺｰﾄﾞｽｹﾙﾁ ON" Then : DataStr = "164B01" : f = 1
        ElseIf ModeStrData = "逆DTCSｺｰﾄﾞｽｹﾙﾁ ON" Then : DataStr = "164B02" : f = 1
        ElseIf ModeStrData = "ﾎﾞｲｽｽｹﾙﾁC OFF" Then : DataStr = "164C00" : f = 1
        ElseIf ModeStrData = "ﾎﾞｲｽｽｹﾙﾁC ON" Then : DataStr = "164C01" : f = 1
        ElseIf ModeStrData = "空線ｷｬﾝｾﾗｰ OFF" Then : DataStr = "165400" : f = 1
        ElseIf ModeStrData = "空線ｷｬﾝｾﾗｰ(T1) ON" Then : DataStr = "165401" : f = 1
        ElseIf ModeStrData = "空線ｷｬﾝｾﾗｰ(T2) ON" Then : DataStr = "165402" : f = 1
        ElseIf ModeStrData = "空線ｷｬﾝｾﾗｰ ON" Then : DataStr = "165403" : f = 1
        End If

        If f = 1 Then
            Lb_Henkan2.Text = "FEFE7EE0" & DataStr & "FD"
            文字列の送信２()
        End If
    End Sub


    '①ボタン
    Private Sub op1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles op1.Click
        OneTime1()
    End Sub

    '②ボタン
    Private Sub op2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles op2.Click
        OneTime2()
    End Sub

    Private Sub op3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles op3.Click
        OneTime3()
    End Sub

    '一時記憶呼び出し
    Private Sub OneTime1()
        Try
            ' Sends the frequency typed in op1f/op1r, padded as in 周波数を文字列化. A character that is
            ' not a hex digit makes 文字列の送信１ throw, and this Catch ends the call silently before
            ' the follow-up request.
            Dim WK1 As String = op1f.Text
            WK1 = WK1.PadLeft(4, "0"c)
            Dim WK2 As String = op1r.Text
            WK2 = WK2.PadRight(4, "0"c)

            Hz_F.Text = WK1
            Hz_R.Text = WK2

            周波数を文字列化()
            文字列の送信１()
            'A:モード同時送信
            Lb_Henkan2.Text = "FEFE7EE003FD"
            文字列の送信２()
            Tx_P03.Text = ""
        Catch ex As Exception

        End Try
    End Sub

    '一時記憶呼び出し
    Private Sub OneTime2()
        Try
            ' Same steps as OneTime1, with op2f/op2r.
            Dim WK1 As String = op2f.Text
            WK1 = WK1.PadLeft(4, "0"c)
            Dim WK2 As String = op2r.Text
            WK2 = WK2.PadRight(4, "0"c)

            Hz_F.Text = WK1
            Hz_R.Text = WK2

            周波数を文字列化()
            文字列の送信１()
            'A:モード同時送信
            Lb_Henkan2.Text = "FEFE7EE003FD"
            文字列の送信２()
            Tx_P03.Text = ""
        Catch ex As Exception

        End Try
    End Sub

    '一時記憶呼び出し
    Private Sub OneTime3()
        Try
            ' Same steps as OneTime1, with op3f/op3r.
            Dim WK1 As String = op3f.Text
            WK1 = WK1.PadLeft(4, "0"c)
            Dim WK2 As String = op3r.Text
            WK2 = WK2.PadRight(4, "0"c)

            Hz_F.Text = WK1
            Hz_R.Text = WK2

            周波数を文字列化()
            文字列の送信１()
            'A:モード同時送信
            Lb_Henkan2.Text = "FEFE7EE003FD"
            文字列の送信２()
            Tx_P03.Text = ""
        Catch ex As Exception

        End Try
    End Sub

    '接続成功確認タイマー
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' T2C1 and T2C2 are read as integers on each tick. T2C2 "1", set by Rx_Main state 1, stops
        ' the timer and resets both. While it is "0", each tick adds one to T2C1.
        Dim X0 As Integer = T2C1.Text
        Dim X1 As Integer = T2C2.Text

        If X1 = 0 Then
            X0 = X0 + 1
            T2C1.Text = X0
        ElseIf X1 = 1 Then
            '受信完了
            Timer2.Enabled = False  'タイマー動作停止
            T2C1.Text = "0"
            T2C2.Text = "0"
        Else

        End If

        ' On the tenth tick with no reply, the port is closed and the button image reset, so the
        ' next Bt_COM click opens it again.
        If X0 = 10 Then
            Timer2.Enabled = False  'タイマー動作停止
            T2C1.Text = "0"

            'ボタン表示
            Bt_COM.Image.Dispose()
            Bt_COM.Image = System.Drawing.Bitmap.FromFile(Application.StartupPath & "/images/S_off.gif")

            Try
                SerialPort1.Close()
                Tx_COM.Text = ""
            Catch ex As Exception
                MessageBox.Show(ex.Message, "エラー")
            End Try

            MessageBox.Show("IC-R6 から応答がありません", "接続エラー")

        End If
    End Sub

    'ファイル名作成
    Private Sub Bt_name1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_name1.Click
        ' Only an empty name is refused. The name is used as typed, with ".csv" added.
        Dim FileNameX As String = CSV_FileName.Text

        If FileNameX.Length = 0 Then
            MessageBox.Show("ファイル名を入力して下さい", "エラー")
        Else
            'ファイルの作成
            Dim sw As System.IO.StreamWriter = File.AppendText("data/" & FileNameX & ".csv")
            ' AppendText creates the file if missing and leaves an existing file's rows as they
            ' are. Closing at once leaves an empty or unchanged file.
            sw.Close()
            ファイル名表示()
            CSV_FileName.Text = ""
        End If

    End Sub

    'ファイル名削除
    Private Sub Bt_name1D_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_name1D.Click
        Dim SelNum As Integer = ListFile.SelectedIndex

        If SelNum = -1 Then
            MessageBox.Show("削除するファイルを指定して下さい", "エラー")
            Exit Sub
        End If

        ' FileName.Text is the file last chosen through ListFile, joined to "data/" without adding
        ' ".csv".
        Dim FileNameX As String = FileName.Text

        'ファイルの削除
        File.Delete("data/" & FileNameX)
        ' The row list is cleared because its file is gone, and ファイル名表示 drops it from ListFile.
        ListData.Items.Clear()  'データをクリア
        ファイル名表示()
        FileName2.Text = "選択中のファイル：　"
    End Sub

    'データ作成
    Private Sub Bt_name2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_name2.Click
        ' Adds a row to the file last opened from ListFile, then reloads it so DSP1 and ListData
        ' include the new row.
        Dim SelNum As Integer = ListFile.SelectedIndex
        If SelNum = -1 Then
            MessageBox.Show("ファイルを指定して下さい", "エラー")
            Exit Sub
        End If

        Dim St1 As String = Tx_name2a.Text
        St1 = St1.PadLeft(4, "0"c)
        Dim St2 As String = Tx_name2b.Text
        ' Fraction is padded right to 3 digits, e.g. "120", "5", "name" is written as
        ' "0120,500,name". The reader pads it to "5000" on load.
        St2 = St2.PadRight(3, "0"c)
        Dim St3 As String = Tx_name2c.Text
        Dim StrData As String = St1 & "," & St2 & "," & St3

        Dim FN1 As String = FileName.Text     '選択中のcsvファイル名
        Dim FN2 As String = "data/" & FN1
        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")
        ' Appends in Shift_JIS, the same encoding ファイル内データ表示 reads with.
        Dim sw As New System.IO.StreamWriter(FN2, True, enc)
        sw.WriteLine(StrData)
        sw.Close()

        ListData.Items.Clear()  'データをクリア
        ファイル内データ表示()
    End Sub

    'データ削除
    Private Sub Bt_name2D_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_name2D.Click
        ' Rewrites the file from DSP1 without the selected row, then reloads. ListData.Items.Count
        ' equals the DSP1 row count because both are filled in the same loop.
        Dim SelNum As Integer = ListData.SelectedIndex
        Dim DataCou As Integer = ListData.Items.Count

        If SelNum = -1 Then
            MessageBox.Show("削除するデータがありません", "エラー")
            Exit Sub
        End If

        'ファイル内容を書き直すロジック
        Dim FN1 As String = FileName.Text     '選択中のcsvファイル名
        Dim FN2 As String = "data/" & FN1

        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")
        ' The rows are written to a new file beside the old one, which takes its place only once
        ' all are written, so a failure leaves the old file whole. Rows come back in their padded
        ' form, e.g. "0120,5000,name".
        Dim NewPath As String = FN2 & ".new"
        Dim sw As New System.IO.StreamWriter(NewPath, False, enc)

        Dim i As Integer
        Try
            ' With 3 rows and SelNum 1, rows 0 and 2 are written.
            For i = 0 To DataCou - 1
                If i = SelNum Then
                    'スキップ
                Else
                    Dim StrD As String = DSP1(i, 0) & "," & DSP1(i, 1) & "," & DSP1(i, 2)
                    sw.WriteLine(StrD)
                End If
            Next
        Finally
            sw.Close()
        End Try

        'ファイルの削除
        File.Delete(FN2)
        File.Move(NewPath, FN2)

        ListData.Items.Clear()  'データをクリア
        ファイル内データ表示()
    End Sub

    '枠内クリア
    Private Sub Bt_name2C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_name2C.Click
        Tx_name2a.Text = ""
        Tx_name2b.Text = ""
        Tx_name2c.Text = ""
    End Sub

    Private Sub Bt_Data_UP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_Data_UP.Click
        DataUP()
    End Sub

    Private Sub Bt_Data_DOWN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_Data_DOWN.Click
        DataDOWN()
    End Sub

    ''' <summary>
    ''' KeyPreview is set in Form1_Load, so the form sees every key first. While a text box has
    ''' focus the letters only type into it.
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If TypeOf ActiveControl Is TextBox Then Exit Sub

        ' KeyDown repeats while a key is held, so holding Z or X steps through rows one by one.
        ' The colour is reset in Form1_KeyUP.
        If e.KeyCode = Keys.Z Then
            DataUP()
            Bt_Data_UP.BackColor = Color.Lime
        ElseIf e.KeyCode = Keys.X Then
            DataDOWN()
            Bt_Data_DOWN.BackColor = Color.Lime
        ElseIf e.KeyCode = Keys.A Then
            ListUP()
            Bt_File_UP.BackColor = Color.Lime
        ElseIf e.KeyCode = Keys.S Then
            ListDOWN()
            Bt_File_DOWN.BackColor = Color.Lime
        ElseIf e.KeyCode = Keys.Q Then
            OneTime1()
            op1.BackColor = Color.Lime
        ElseIf e.KeyCode = Keys.W Then
            OneTime2()
            op2.BackColor = Color.Lime
        ElseIf e.KeyCode = Keys.E Then
            OneTime3()
            op3.BackColor = Color.Lime
        Else

        End If

    End Sub

    Private Sub Form1_KeyUP(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Restores the default colour set by Form1_KeyDown for the same key.
        If e.KeyCode = Keys.Z Then
            Bt_Data_UP.BackColor = SystemColors.Control
        ElseIf e.KeyCode = Keys.X Then
            Bt_Data_DOWN.BackColor = SystemColors.Control
        ElseIf e.KeyCode = Keys.A Then
            Bt_File_UP.BackColor = SystemColors.Control
        ElseIf e.KeyCode = Keys.S Then
            Bt_File_DOWN.BackColor = SystemColors.Control
        ElseIf e.KeyCode = Keys.Q Then
            op1.BackColor = SystemColors.Control
        ElseIf e.KeyCode = Keys.W Then
            op2.BackColor = SystemColors.Control
        ElseIf e.KeyCode = Keys.E Then
            op3.BackColor = SystemColors.Control
        Else

        End If
    End Sub

    'データ：１つUP
    Private Sub DataUP()
        ' Moves the selection up one row and tunes to it. At row 0, or with no selection, nothing
        ' happens.
        Dim SelNum As Integer = ListData.SelectedIndex

        If SelNum = -1 Then Exit Sub
        SelNum = SelNum - 1
        If SelNum = -1 Then Exit Sub

        ListData.SelectedIndex = SelNum  '選択位置

        Hz_F.Text = DSP1(SelNum, 0)      '受信周波数小数点より前
        Hz_R.Text = DSP1(SelNum, 1)      '受信周波数小数点より後
        周波数を文字列化()
        文字列の送信１()
        'A:モード同時送信
        Lb_Henkan2.Text = "FEFE7EE003FD"
        文字列の送信２()
        Dim F As String = ListFile.Text
        Dim F0 As String = F.Replace(".csv", "")
        Lb_N1.Text = F0
        Lb_N2.Text = DSP1(SelNum, 2)

        Tx_P03.Text = F0 & "　" & DSP1(SelNum, 2)
    End Sub

    'データ：１つDOWN
    Private Sub DataDOWN()
        Dim SelNum As Integer = ListData.SelectedIndex
        ' Lb_DataCount holds the last row index, e.g. 2 for a three-row file, not the count.
        Dim DataCou As Integer = Lb_DataCount.Text   'データレコード数

        ' With no row selected, the first row is picked and tuned, so X from an unselected list
        ' starts at the top.
        If SelNum = -1 Then
            If ListData.Items.Count > 0 Then   '最初のデータを選択
                SelNum = 0
                ListData.SelectedIndex = SelNum  '選択位置

                Hz_F.Text = DSP1(SelNum, 0)      '受信周波数小数点より前
                Hz_R.Text = DSP1(SelNum, 1)      '受信周波数小数点より後
                周波数を文字列化()
                文字列の送信１()
                'A:モード同時送信
                Lb_Henkan2.Text = "FEFE7EE003FD"
                文字列の送信２()
                Dim F As String = ListFile.Text
                Dim F0 As String = F.Replace(".csv", "")

                Lb_N1.Text = F0
                Lb_N2.Text = DSP1(SelNum, 2)


                Tx_P03.Text = F0 & "　" & DSP1(SelNum, 2)

            End If

        Else
            SelNum = SelNum + 1
            If SelNum = DataCou + 1 Then Exit Sub
            ListData.SelectedIndex = SelNum  '選択位置

            Hz_F.Text = DSP1(SelNum, 0)      '受信周波数小数点より前
            Hz_R.Text = DSP1(SelNum, 1)      '受信周波数小数点より後
            周波数を文字列化()
            文字列の送信１()
            'A:モード同時送信
            Lb_Henkan2.Text = "FEFE7EE003FD"
            文字列の送信２()
            Dim F As String = ListFile.Text
            Dim F0 As String = F.Replace(".csv", "")
            Lb_N1.Text = F0
            Lb_N2.Text = DSP1(SelNum, 2)

            Tx_P03.Text = F0 & "　" & DSP1(SelNum, 2)
        End If
    End Sub

    'ListFile DOWN
    Private Sub ListDOWN()
        ' Moves the file selection down one and loads that file. With nothing selected it takes
        ' the first file.
        Dim SelNum As Integer = ListFile.SelectedIndex
        Dim FileNum As Integer = ListFile.Items.Count

        If SelNum = -1 Then   'アイテムを選択していない場合
            If ListFile.Items.Count > 0 Then
                SelNum = 0
                ListFile.SelectedIndex = SelNum  '選択位置
                Dim FN As String = ListFile.Text
                FileName.Text = FN
                FileName2.Text = "選択中のファイル：　" & FN
                ListData.Items.Clear()  'データをクリア
                ファイル内データ表示()
                Tx_P03.Text = ""
            End If

        Else
            SelNum = SelNum + 1
            ' Already on the last file: nothing changes.
            If SelNum = FileNum Then Exit Sub
            ListFile.SelectedIndex = SelNum  '選択位置
            Dim FN As String = ListFile.Text
            FileName.Text = FN
            FileName2.Text = "選択中のファイル：　" & FN
            ListData.Items.Clear()  'データをクリア
            ファイル内データ表示()
            Tx_P03.Text = ""
        End If
    End Sub

    'ListFile UP
    Private Sub ListUP()
        ' Moves the file selection up one and loads that file. At the first file, or with no
        ' selection, nothing happens.
        Dim SelNum As Integer = ListFile.SelectedIndex

        If SelNum = -1 Then Exit Sub
        SelNum = SelNum - 1
        If SelNum = -1 Then Exit Sub
        ListFile.SelectedIndex = SelNum  '選択位置

        Dim FN As String = ListFile.Text
        FileName.Text = FN
        FileName2.Text = "選択中のファイル：　" & FN
        ListData.Items.Clear()  'データをクリア
        ファイル内データ表示()
        Tx_P03.Text = ""
    End Sub
    
    'ファイル選択（⇑）
    Private Sub Bt_File_UP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_File_UP.Click
        ListUP()
    End Sub

    'ファイル選択（⇓）
    Private Sub Bt_File_DOWN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_File_DOWN.Click
        ListDOWN()
    End Sub

    '前面に出す
    Private Sub ChBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChBox1.CheckedChanged
        ' Keeps the form above other windows only while ChBox1 is checked.
        If ChBox1.Checked = True Then
            TopMost = True
        Else
            TopMost = False
        End If
    End Sub

End Class
