<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the real Form1 in a fresh folder holding data/ and drives it as a user would: buttons by
''' PerformClick, list rows and keys through xdotool. Every message box is read and closed.
''' </summary>
Public MustInherit Class Driver
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own random folder under the temp path, with a data subfolder
    ''' made at once; Dispose deletes the whole folder, so no file outlives the test.
    ''' </summary>
    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ''' <summary>
    ''' The "title: text" of every message box that CloseBoxes shut, in the order they appeared.
    ''' </summary>
    Protected ReadOnly Boxes As New List(Of String)
    Protected Form As Form1
    Private ReadOnly BoxCloser As New Timer With {.Interval = 50}

    Protected Sub New()
        Directory.CreateDirectory(Path.Combine(Folder, "data"))
        ' The current directory is process-wide, so this only works with test parallelization off,
        ' as the assembly attribute sets. Relative paths such as "data/air.csv" in the tests then
        ' land in this test's folder.
        Directory.SetCurrentDirectory(Folder)
        AddHandler BoxCloser.Tick, AddressOf CloseBoxes
        BoxCloser.Start()
    End Sub

    Protected Sub ShowForm()
        Form = New Form1()
        Form.Show()
        ' A condition that is never true makes WaitFor a 0.3 s pause that keeps pumping messages,
        ' so the form is fully shown before a test acts on it.
        WaitFor(Function() False, 0.3)
    End Sub

    'Mono's message box is a modal form that keeps its text in msgbox_text.
    Private Sub CloseBoxes(ByVal sender As Object, ByVal e As EventArgs)
        ' The open modal forms are copied into a list first because Close removes each one from
        ' Application.OpenForms during the loop.
        For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
            Dim text = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Boxes.Add(box.Text & ": " & text.GetValue(box))
            box.Close()
        Next
    End Sub

    ''' <summary>
    ''' Checks done about every 10 ms while pumping messages, until it holds or the time runs out.
    ''' The result is checked once more at the end, so a condition that turns true just at the
    ''' deadline still counts.
    ''' </summary>
    Protected Function WaitFor(ByVal done As Func(Of Boolean), Optional ByVal seconds As Double = 5) As Boolean
        Dim limit As Date = Date.Now.AddSeconds(seconds)
        Do Until done() OrElse Date.Now > limit
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return done()
    End Function

    Protected Sub Expect(ByVal expected As String, ByVal actual As Func(Of String), Optional ByVal seconds As Double = 5)
        WaitFor(Function() actual() = expected, seconds)
        ' The value is read again for the assert, so a failure reports the last value that was
        ' seen.
        Assert.Equal(expected, actual())
    End Sub

    Private Sub Xdo(ByVal args As String)
        Process.Start("xdotool", args).WaitForExit()
        ' xdotool has exited once its events are sent, but the form still has to process them; the
        ' 0.2 s pump gives it that time.
        WaitFor(Function() False, 0.2)
    End Sub

    Protected Sub ClickAt(ByVal control As Control, ByVal x As Integer, ByVal y As Integer)
        Xdo(String.Format("mousemove --window {0} {1} {2} click 1", control.Handle, x, y))
    End Sub

    Protected Sub ClickRow(ByVal list As ListBox, ByVal index As Integer)
        Dim r As Rectangle = list.GetItemRectangle(index)
        ' Clicks 5 px in from the row's left edge, at its vertical middle; a row with Y 16 and
        ' Height 16 is clicked at (5, 24). The assert proves the click really selected that row.
        ClickAt(list, r.X + 5, r.Y + r.Height \ 2)
        Assert.Equal(index, list.SelectedIndex)
    End Sub

    Protected Sub Key(ByVal name As String, Optional ByVal action As String = "key")
        ' The form's window is focused and synced before each key. A test can pass keydown or
        ' keyup as action to hold a key down and then let it go.
        Xdo(String.Format("windowfocus --sync {0} {1} {2}", Form.Handle, action, name))
    End Sub

    Protected Function Pixel(ByVal image As Image) As Color
        ' One pixel is enough to tell two images apart, so S_on and S_off are compared this way;
        ' any image checked must be at least 26 by 26 pixels.
        Return CType(image, Bitmap).GetPixel(25, 25)
    End Function

    Protected Function ImageFile(ByVal name As String) As Image
        ' The images sit beside the test executable, not in the temp folder that is the current
        ' directory.
        Return Image.FromFile(Path.Combine(Application.StartupPath, "images", name))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        WaitFor(Function() False, 0.3)
        If Form IsNot Nothing Then Form.Dispose()
        BoxCloser.Dispose()
        ' The current directory leaves Folder before Folder is deleted.
        Directory.SetCurrentDirectory(Path.GetTempPath())
        Directory.Delete(Folder, True)
    End Sub

End Class
