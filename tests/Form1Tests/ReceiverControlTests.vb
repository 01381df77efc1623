''' <summary>
''' Control of the receiver over the serial line, against the stand-in receiver that
''' stubs/receiver.sh puts on /dev/ttyUSB0.
''' Took() is what the receiver logged since this test connected.
''' </summary>
Public Class ReceiverControlTests
    Inherits Driver

    Private Const Run As String = "/tmp/receiver/"
    ''' <summary>
    ''' The log's length at the moment of connecting; Took reads only what came after it.
    ''' </summary>
    Private LogMark As Long

    Private Sub ChoosePort(ByVal port As String)
        If Form Is Nothing Then ShowForm()
        ' The port list may fill a little after the form starts, so the test waits for the port
        ' before clicking its row.
        Assert.True(WaitFor(Function() Form.ListBox1.Items.Contains(port)))
        ClickRow(Form.ListBox1, Form.ListBox1.Items.IndexOf(port))
    End Sub

    Private Sub Connect(Optional ByVal port As String = "/dev/ttyUSB0")
        ChoosePort(port)
        ' The mark is taken before the click, so the frames from this connect are part of Took.
        LogMark = New FileInfo(Run & "log").Length
        Form.Bt_COM.PerformClick()
        Assert.Equal(port & " 接続中", Form.Tx_COM.Text)
    End Sub

    Private Sub ConnectToReceiver()
        Connect()
        ' End3 gets text once the receiver has answered. The extra 0.2 s lets the remaining
        ' replies of the connect arrive.
        Assert.True(WaitFor(Function() Form.End3.Text <> ""))
        WaitFor(Function() False, 0.2)
    End Sub

    Private Function Took() As String
        ' The receiver still has the log open for writing, so it is opened with ReadWrite sharing.
        Using log As New FileStream(Run & "log", FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            log.Seek(LogMark, SeekOrigin.Begin)
            Return New StreamReader(log).ReadToEnd()
        End Using
    End Function

    'The data of the last frame with this command that the receiver took (or, with ">> FE FE E0 7E ", sent).
    Private Function LastTook(ByVal command As String, Optional ByVal head As String = "<< FE FE 7E E0 ") As String
        ' The receiver logs each frame as "<<" or ">>" and its bytes in hex with spaces. "<< FE FE
        ' 7E E0 05 00 00 50 45 01 FD" with command "05" yields "00 00 50 45 01". The class cannot
        ' cross a line break, so every match stays inside one logged frame.
        Dim frames = Text.RegularExpressions.Regex.Matches(Took(), head & command & " ([0-9A-F ]+) FD")
        Return If(frames.Count = 0, "", frames(frames.Count - 1).Groups(1).Value)
    End Function

    Private Sub Panel(ByVal line As String)
        ' Opening the pipe for writing waits until the receiver has it open for reading. Each line
        ' written is one panel command.
        Using fifo As New StreamWriter(New FileStream(Run & "panel", FileMode.Open, FileAccess.Write))
            fifo.WriteLine(line)
        End Using
    End Sub

    <Fact>
    Public Sub Ports_ListTheLine_ClickChoosesIt()
        ChoosePort("/dev/ttyUSB0")
        Assert.Equal("/dev/ttyUSB0", Form.Lb_com3.Text)
    End Sub

    <Fact>
    Public Sub Connect_ShowsWhatReceiverHolds_SecondClickCloses()
        ConnectToReceiver()
        ' This is the receiver's reply to 03, five BCD bytes with the lowest first. "00 00 50 20
        ' 01" gives freq(4)&freq(3) = "0120", trimmed to "120", then ".5000", so the display reads
        ' "120.5000 MHz".
        Dim freq() As String = LastTook("03", ">> FE FE E0 7E ").Split(" "c)
        Assert.Equal((freq(4) & freq(3)).TrimStart("0"c) & "." & freq(2) & freq(1) & " MHz", Form.Tx_P02.Text)
        Assert.Contains(Form.Tx_P01.Text, {"AM", "FM", "WFM"})
        Assert.Matches("^音量： \d\d/39$", Form.Tx_P04.Text)
        Assert.Equal(Pixel(ImageFile("S_on.gif")), Pixel(Form.Bt_COM.Image))

        Form.Bt_COM.PerformClick()
        ' A second click on the same button closes the port.
        Assert.False(Form.SerialPort1.IsOpen)
        Assert.Equal("", Form.Tx_COM.Text)
        Assert.Equal(Pixel(ImageFile("S_off.gif")), Pixel(Form.Bt_COM.Image))
        Assert.Empty(Boxes)
    End Sub

    <Fact>
    Public Sub Connect_WithNoPortChosen_ShowsError()
        ShowForm()
        Form.Bt_COM.PerformClick()
        Assert.StartsWith("エラー: ", Boxes.Single())
        Assert.False(Form.SerialPort1.IsOpen)
        Assert.Equal(Pixel(ImageFile("S_off.gif")), Pixel(Form.Bt_COM.Image))
    End Sub

    <Fact>
    Public Sub Connect_WithNoReceiverOnTheLine_ClosesAfterTwoSeconds()
        'An earlier connect that tuned once must not count as this line's answer.
        ConnectToReceiver()
        Form.op1f.Text = "145" : Form.op1r.Text = "5"
        Form.op1.PerformClick()
        Expect("145.5000 MHz", Function() Form.Tx_P02.Text)
        Form.Bt_COM.PerformClick()
        ' socat links a new pty at /dev/ttyUSB1 to another pty that no program reads, so nothing
        ' ever answers the form's frames.
        Dim line As Process = Process.Start("socat", "pty,raw,echo=0,link=/dev/ttyUSB1 pty,raw,echo=0")
        Try
            Connect("/dev/ttyUSB1")
            ' The form should give up after about two seconds; four are allowed before the test
            ' fails.
            Assert.True(WaitFor(Function() Boxes.Count > 0, 4))
            Assert.StartsWith("接続エラー: ", Boxes.Single())
            Assert.EndsWith(" から応答がありません", Boxes.Single())
            Assert.False(Form.SerialPort1.IsOpen)
            Assert.Equal("", Form.Tx_COM.Text)
            Assert.Equal(Pixel(ImageFile("S_off.gif")), Pixel(Form.Bt_COM.Image))
        Finally
            line.Kill()
            ' The /dev/ttyUSB1 link is removed so that later tests do not find this line.
            File.Delete("/dev/ttyUSB1")
        End Try
    End Sub

    <Fact>
    Public Sub ReceiverPanel_RetunesTheDisplay()
        ConnectToReceiver()
        ' The panel makes the receiver send a transceive frame to address 00 without being asked.
        ' The form has to pick that frame up on its own.
        Panel("433.9200")
        Expect("433.9200 MHz", Function() Form.Tx_P02.Text)
        Panel("WFM")
        Expect("WFM", Function() Form.Tx_P01.Text)
        Panel("FM")
        Expect("FM", Function() Form.Tx_P01.Text)
    End Sub

    <Fact>
    Public Sub Volume_StepsByOne_KeptBetween0And39()
        ConnectToReceiver()
        ' Counts down from one below the shown level to -1, so the last click happens at 0 and
        ' must stay at 00. With level 20 that is 21 clicks, expecting 19 down to 00, then 00.
        For i As Integer = CInt(Form.End3_1.Text) - 1 To -1 Step -1
            Form.sw1.PerformClick()
            Expect("音量： " & Math.Max(i, 0).ToString("00") & "/39", Function() Form.Tx_P04.Text)
        Next
        ' Level 0 reaches the receiver as the BCD pair 00 00.
        Assert.Equal("00 00", LastTook("14 01"))
        ' Forty clicks up from 0; the fortieth must stay at 39, which reaches the receiver as 02
        ' 50.
        For i As Integer = 1 To 40
            Form.sw2.PerformClick()
            Expect("音量： " & Math.Min(i, 39).ToString("00") & "/39", Function() Form.Tx_P04.Text)
        Next
        Assert.Equal("02 50", LastTook("14 01"))
    End Sub

    <Fact>
    Public Sub ModeButton_CyclesAmFmWfm()
        ConnectToReceiver()
        Dim nextMode As New Dictionary(Of String, String) From {{"AM", "FM"}, {"FM", "WFM"}, {"WFM", "AM"}}
        Dim code As New Dictionary(Of String, String) From {{"AM", "02"}, {"FM", "05"}, {"WFM", "06"}}
        For i As Integer = 1 To 3
            ' Whatever mode the form starts in, three presses go round the cycle once. Each press
            ' must also send command 06 with that mode's code.
            Dim expected As String = nextMode(Form.Tx_P01.Text)
            Form.sw3.PerformClick()
            Expect(expected, Function() Form.Tx_P01.Text)
            Assert.Equal(code(expected), LastTook("06"))
        Next
    End Sub

    <Fact>
    Public Sub Setting_ReachesTheReceiver()
        ConnectToReceiver()
        ' The codes follow the ComboBox order; each pair is the data of the 16 command for that
        ' index.
        Dim codes() As String = {"43 00", "43 01", "43 02", "4B 00", "4B 01", "4B 02", "4C 00", "4C 01", "54 00", "54 01", "54 02", "54 03"}
        For i As Integer = 0 To codes.Length - 1
            Dim code As String = codes(i)
            Form.ComboBox1.SelectedIndex = i
            Form.sw4.PerformClick()
            ' The setting's text is the assert message, so a failure names the setting that did
            ' not arrive.
            Assert.True(WaitFor(Function() LastTook("16") = code), Form.ComboBox1.Text)
        Next
    End Sub

    <Fact>
    Public Sub QuickMemories_ButtonsAndKeysTuneTheReceiver()
        ConnectToReceiver()
        Form.op1f.Text = "145" : Form.op1r.Text = "5"
        Form.op2f.Text = "433" : Form.op2r.Text = "92"
        Form.op3f.Text = "28" : Form.op3r.Text = "3"
        Form.op1.PerformClick()
        Expect("145.5000 MHz", Function() Form.Tx_P02.Text)
        ' 145.5 MHz is sent as the BCD digits 0145500000, lowest byte first: 00 00 50 45 01.
        Assert.Equal("00 00 50 45 01", LastTook("05"))
        ' The keys w, e and q pick the second, third and first quick memory.
        Key("w")
        Expect("433.9200 MHz", Function() Form.Tx_P02.Text)
        Key("e")
        Expect("028.3000 MHz", Function() Form.Tx_P02.Text)
        ' 28.3 MHz is sent as 00 00 30 28 00 and shown with its MHz part padded to three digits,
        ' 028.3000.
        Assert.Equal("00 00 30 28 00", LastTook("05"))
        Key("q")
        Expect("145.5000 MHz", Function() Form.Tx_P02.Text)
    End Sub

    <Fact>
    Public Sub ClickingEntry_TunesTheReceiver()
        ' Only ASCII is written, so the default encoding reads the same as Shift_JIS.
        File.WriteAllLines("data/air.csv", {"120,5,a", "1295,1,b"})
        ConnectToReceiver()
        ClickRow(Form.ListFile, 0)
        ClickRow(Form.ListData, 1)
        ' "1295,1" is shown with three decimals, 1295.100, and sent as 00 00 10 95 12.
        Expect("1295.100 MHz", Function() Form.Tx_P02.Text)
        Assert.Equal("00 00 10 95 12", LastTook("05"))
        ' Tx_P03 shows the file name without .csv, a full-width space, then the entry's name.
        Assert.Equal("air　b", Form.Tx_P03.Text)
    End Sub

    <Fact>
    Public Sub SteppingFilesAndEntries_MovesSelectionAndTunes()
        File.WriteAllLines("data/a.csv", {"120,5,a0", "145,5,a1"})
        File.WriteAllLines("data/b.csv", {"433,92,b0"})
        ConnectToReceiver()
        ' After s the first file is chosen. Stepping down stops at the last file, b.csv. After a,
        ' the entries of a.csv are listed.
        Key("s")
        Assert.Equal("a.csv", Form.FileName.Text)
        Form.Bt_File_DOWN.PerformClick()
        Assert.Equal("b.csv", Form.FileName.Text)
        Form.Bt_File_DOWN.PerformClick()
        Assert.Equal("b.csv", Form.FileName.Text)
        Key("a")
        Assert.Equal({"[0120.5000MHz]　a0", "[0145.5000MHz]　a1"}, Form.ListData.Items.Cast(Of String)())

        Key("x")
        Expect("120.5000 MHz", Function() Form.Tx_P02.Text)
        Form.Bt_Data_DOWN.PerformClick()
        Expect("145.5000 MHz", Function() Form.Tx_P02.Text)
        Assert.Equal("a　a1", Form.Tx_P03.Text)
        ' At the last entry, x leaves the selection where it is.
        Key("x")
        Assert.Equal(1, Form.ListData.SelectedIndex)
        ' While z is held, the up button is lit; it tunes only on key up.
        Key("z", "keydown")
        Assert.Equal(Color.Lime, Form.Bt_Data_UP.BackColor)
        Key("z", "keyup")
        Assert.Equal(SystemColors.Control, Form.Bt_Data_UP.BackColor)
        Expect("120.5000 MHz", Function() Form.Tx_P02.Text)
        Assert.Equal("00 00 50 20 01", LastTook("05"))
        Form.Bt_Data_UP.PerformClick()
        Assert.Equal(0, Form.ListData.SelectedIndex)
        Form.Bt_File_UP.PerformClick()
        Assert.Equal("a.csv", Form.FileName.Text)

        'In a text box the letters are only typed.
        Form.TabControl1.SelectedTab = Form.TabPage2
        ' Once a text box has focus, the letter keys only type into it and do not step files.
        ClickAt(Form.CSV_FileName, 5, 5)
        Key("s")
        Assert.Equal("s", Form.CSV_FileName.Text)
        Assert.Equal("a.csv", Form.FileName.Text)
    End Sub

End Class
