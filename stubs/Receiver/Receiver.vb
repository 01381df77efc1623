' Stand-in receiver. It sits on the far end of the serial line
' and answers the CI-V frames that Form1 sends to address 7E from E0, keeping frequency (5 BCD
' bytes, lowest first), mode (02 AM, 05 FM, 06 WFM, filter 01), AF level (2 BCD bytes) and the
' 16 xx settings. Its front panel is its standard input: a line such as 145.0000 or AM/FM/WFM
' retunes it and sends the transceive frame to address 00. Every frame is printed in hex.
' Usage: mono Receiver.exe <tty>
Imports System.IO

Module Receiver

    Private Freq() As Byte = {&H0, &H0, &H50, &H20, &H1}   '120.5000 MHz
    Private Mode As Byte = &H5                             'FM
    Private Level() As Byte = {&H1, &H28}                  '0128 = 20/39
    Private ReadOnly Settings As New Dictionary(Of Byte, Byte)
    Private ReadOnly Modes As New Dictionary(Of String, Byte) From {{"AM", &H2}, {"FM", &H5}, {"WFM", &H6}}
    Private Line As Stream

    Sub Main(ByVal args() As String)
        Dim input As New FileStream(args(0), FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
        Line = New FileStream(args(0), FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
        Dim panelThread As New Threading.Thread(AddressOf Panel) With {.IsBackground = True}
        panelThread.Start()

        Dim frame As New List(Of Byte)
        Dim buf(63) As Byte
        Do
            Dim n As Integer = input.Read(buf, 0, buf.Length)
            If n = 0 Then Exit Do
            For i As Integer = 0 To n - 1
                frame.Add(buf(i))
                If buf(i) = &HFD Then
                    Handle(frame.ToArray())
                    frame.Clear()
                End If
            Next
        Loop
    End Sub

    'One frame from the controller: FE FE 7E E0 <command> [data] FD
    Private Sub Handle(ByVal f() As Byte)
        Show("<<", f)
        If f.Length < 6 OrElse f(0) <> &HFE OrElse f(1) <> &HFE OrElse f(2) <> &H7E OrElse f(3) <> &HE0 Then Exit Sub
        Dim d() As Byte = f.Skip(4).Take(f.Length - 5).ToArray()
        Dim ok() As Byte = {&HFB}

        If d.Length = 1 AndAlso d(0) = &H3 Then
            Send(&HE0, {CByte(&H3)}.Concat(Freq).ToArray())
        ElseIf d.Length = 1 AndAlso d(0) = &H4 Then
            Send(&HE0, {&H4, Mode, &H1})
        ElseIf d.Length = 2 AndAlso d(0) = &H14 AndAlso d(1) = &H1 Then
            Send(&HE0, {&H14, &H1, Level(0), Level(1)})
        ElseIf d.Length = 6 AndAlso d(0) = &H5 Then
            Freq = d.Skip(1).ToArray()
            Send(&HE0, ok)
        ElseIf d.Length = 2 AndAlso d(0) = &H6 Then
            Mode = d(1)
            Send(&HE0, ok)
        ElseIf d.Length = 4 AndAlso d(0) = &H14 AndAlso d(1) = &H1 Then
            Level = {d(2), d(3)}
            Send(&HE0, ok)
        ElseIf d.Length = 3 AndAlso d(0) = &H16 Then
            Settings(d(1)) = d(2)
            Send(&HE0, ok)
        Else
            Send(&HE0, {&HFA})
        End If
    End Sub

    'Front panel: a frequency in MHz or a mode name on each line of standard input.
    Private Sub Panel()
        Do
            Dim s As String = Console.ReadLine()
            If s Is Nothing Then Exit Do
            s = s.Trim().ToUpperInvariant()
            Dim mhz As Decimal
            If Modes.ContainsKey(s) Then
                Mode = Modes(s)
                Send(&H0, {&H1, Mode, &H1})
            ElseIf Decimal.TryParse(s, Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, mhz) Then
                Dim digits As String = Decimal.Round(mhz * 1000000D).ToString("0000000000")
                For i As Integer = 0 To 4
                    Freq(i) = Convert.ToByte(digits.Substring(8 - 2 * i, 2), 16)
                Next
                Send(&H0, {CByte(&H0)}.Concat(Freq).ToArray())
            Else
                Console.WriteLine("panel: " & s & "?")
            End If
        Loop
    End Sub

    Private Sub Send(ByVal toAddress As Byte, ByVal body() As Byte)
        Dim f() As Byte = New Byte() {&HFE, &HFE, toAddress, &H7E}.Concat(body).Concat({CByte(&HFD)}).ToArray()
        SyncLock Line
            Show(">>", f)
            Line.Write(f, 0, f.Length)
            Line.Flush()
        End SyncLock
    End Sub

    Private Sub Show(ByVal direction As String, ByVal f() As Byte)
        Console.WriteLine(direction & " " & BitConverter.ToString(f).Replace("-", " "))
    End Sub

End Module
