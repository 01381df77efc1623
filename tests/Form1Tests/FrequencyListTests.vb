''' <summary>The start and the frequency lists; no receiver is needed.</summary>
Public Class FrequencyListTests
    Inherits Driver

    ''' <summary>
    ''' Data files are written and read back in Shift_JIS, the encoding these tests expect the form
    ''' to use for its files.
    ''' </summary>
    Private Shared ReadOnly ShiftJis As Text.Encoding = Text.Encoding.GetEncoding("Shift_JIS")

    Private Sub ShowFile(ByVal name As String, ByVal ParamArray rows() As String)
        ' The file is written before the form is shown because the file list is filled when the
        ' form starts. Clicking the first file row then fills ListData with that file's entries.
        File.WriteAllLines("data/" & name, rows, ShiftJis)
        ShowForm()
        ClickRow(Form.ListFile, 0)
    End Sub

    <Fact>
    Public Sub Start_MyApplicationOpensForm1WithPortsSettingsFilesAndOffImage()
        ' An empty file is enough to appear in the file list.
        File.WriteAllText("data/air.csv", "")
        Dim shown As Form1 = Nothing
        Dim ports As New List(Of String), settings, files As Integer, fileText As String = "", image As Color, onTop As Boolean
        ' MyApplication.Main blocks in its message loop until the form closes, so a timer does the
        ' looking from inside that loop. It stops itself at once so it fires only once, records
        ' what the form shows, and closes the form so that Main returns.
        Dim look As New Timer With {.Interval = 1500}
        AddHandler look.Tick, Sub()
                                  look.Stop()
                                  shown = Application.OpenForms.OfType(Of Form1)().Single()
                                  ports.AddRange(shown.ListBox1.Items.Cast(Of String)())
                                  settings = shown.ComboBox1.Items.Count
                                  files = shown.ListFile.Items.Count
                                  fileText = shown.ListFile.GetItemText(shown.ListFile.Items(0))
                                  image = Pixel(shown.Bt_COM.Image)
                                  onTop = shown.TopMost AndAlso shown.ChBox1.Checked
                                  shown.Close()
                              End Sub
        look.Start()

        WindowsApplication1.My.MyApplication.Main(New String() {})

        Assert.NotNull(shown)
        Assert.Equal(IO.Ports.SerialPort.GetPortNames(), ports)
        ' Twelve settings, one for each setting code in Setting_ReachesTheReceiver.
        Assert.Equal(12, settings)
        Assert.Equal(1, files)
        Assert.Equal("air.csv", fileText)
        Assert.Equal(Pixel(ImageFile("S_off.gif")), image)
        ' The form starts on top with its check box ticked.
        Assert.True(onTop)
    End Sub

    <Fact>
    Public Sub AlwaysOnTop_FollowsTheBox()
        ShowForm()
        ' x = 6 hits the box itself. Since the form starts checked, this first click clears it and
        ' the second sets it again.
        ClickAt(Form.ChBox1, 6, Form.ChBox1.Height \ 2)
        Assert.False(Form.ChBox1.Checked)
        Assert.False(Form.TopMost)
        ClickAt(Form.ChBox1, 6, Form.ChBox1.Height \ 2)
        Assert.True(Form.TopMost)
    End Sub

    <Fact>
    Public Sub CreateAndDeleteFile_UpdateListAndFolder_OrSayWhatIsMissing()
        ShowForm()
        Form.TabControl1.SelectedTab = Form.TabPage2
        Form.Bt_name1.PerformClick()
        ' With no name typed, creating a file gives one error box and nothing else.
        Assert.Equal({"エラー: ファイル名を入力して下さい"}, Boxes)

        Form.CSV_FileName.Text = "air"
        Form.Bt_name1.PerformClick()
        Assert.True(File.Exists("data/air.csv"))
        Assert.Equal("air.csv", Form.ListFile.GetItemText(Form.ListFile.Items.Cast(Of Object).Single()))
        ' After a file is made, the name box is emptied for the next name.
        Assert.Equal("", Form.CSV_FileName.Text)

        Form.Bt_name1D.PerformClick()
        ' Deleting a file with no row chosen is refused with an error box.
        Assert.Equal("エラー: 削除するファイルを指定して下さい", Boxes.Last())
        ClickRow(Form.ListFile, 0)
        Form.Bt_name1D.PerformClick()
        Assert.False(File.Exists("data/air.csv"))
        Assert.Empty(Form.ListFile.Items)
    End Sub

    <Fact>
    Public Sub ChoosingFile_ShowsItsEntriesPadded()
        ShowFile("air.csv", "120,5,東京コントロール", "5,25,x")
        ' Each entry is shown padded. "120,5" becomes 0120.5000 and "5,25" becomes 0005.2500,
        ' followed by a full-width space and the name.
        Assert.Equal({"[0120.5000MHz]　東京コントロール", "[0005.2500MHz]　x"}, Form.ListData.Items.Cast(Of String)())
        Assert.Equal("選択中のファイル：　air.csv", Form.FileName2.Text)
    End Sub

    <Fact>
    Public Sub RegisterEntry_AppendsShiftJisRow_ClearEmptiesFields_NoFileSaysSo()
        File.WriteAllText("data/air.csv", "")
        ShowForm()
        Form.TabControl1.SelectedTab = Form.TabPage2
        Form.Bt_name2.PerformClick()
        Assert.Equal({"エラー: ファイルを指定して下さい"}, Boxes)

        ClickRow(Form.ListFile, 0)
        Form.Tx_name2a.Text = "120"
        Form.Tx_name2b.Text = "5"
        Form.Tx_name2c.Text = "東京"
        Form.Bt_name2.PerformClick()
        ' Registering "120" and "5" stores "0120,500": the MHz part is padded to four digits and
        ' the fraction to three. The list still shows it as 0120.5000.
        Assert.Equal("0120,500,東京" & Environment.NewLine, File.ReadAllText("data/air.csv", ShiftJis))
        Assert.Equal({"[0120.5000MHz]　東京"}, Form.ListData.Items.Cast(Of String)())

        'A name is stored as it is typed, braces too.
        Form.Tx_name2c.Text = "{羽田}"
        Form.Bt_name2.PerformClick()
        Assert.Equal({"0120,500,東京", "0120,500,{羽田}"}, File.ReadAllLines("data/air.csv", ShiftJis))

        Form.Bt_name2C.PerformClick()
        ' The three boxes joined are empty only when each one was cleared.
        Assert.Equal("", Form.Tx_name2a.Text & Form.Tx_name2b.Text & Form.Tx_name2c.Text)
    End Sub

    <Fact>
    Public Sub DeleteEntry_RewritesFileWithoutIt_NothingChosenSaysSo()
        ShowFile("air.csv", "120,5,a", "145,25,b", "433,92,{c}")
        Form.TabControl1.SelectedTab = Form.TabPage2
        Form.Bt_name2D.PerformClick()
        ' With no entry chosen, delete gives an error box and leaves the file as it was.
        Assert.Equal({"エラー: 削除するデータがありません"}, Boxes)

        ClickRow(Form.ListData, 1)
        Form.Bt_name2D.PerformClick()
        ' Deleting rewrites every kept row with a four-digit fraction. "5" becomes 5000 and "92"
        ' becomes 9200, unlike the three digits that registering writes.
        Assert.Equal({"0120,5000,a", "0433,9200,{c}"}, File.ReadAllLines("data/air.csv", ShiftJis))
        Assert.Equal({"[0120.5000MHz]　a", "[0433.9200MHz]　{c}"}, Form.ListData.Items.Cast(Of String)())
    End Sub

End Class
