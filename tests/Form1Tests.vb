' Each test puts the lists in the program's folder (the test host's under dotnet test), makes it
' the current folder (one draw runs from another), drives Form1 with pumped messages and removes
' what it wrote.
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' Lists and the background picture are written here rather than to the current folder, and
    ''' Dispose deletes them from here.
    ''' </summary>
    Private ReadOnly folder As String = Application.StartupPath
    Private ReadOnly oldFolder As String = Directory.GetCurrentDirectory()
    ''' <summary>
    ''' Every form that Open creates is kept here so Dispose can dispose it even when an assertion
    ''' fails first.
    ''' </summary>
    Private ReadOnly forms As New List(Of 抽奖.Form1)

    Public Sub New()
        Directory.SetCurrentDirectory(folder)
        ' A winners list left by an earlier test would otherwise count as earlier winners.
        File.Delete(Path.Combine(folder, "中奖名单.txt"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each form In forms
            form.Dispose()
        Next
        For Each name In {"抽奖名单.txt", "中奖名单.txt", "BK.jpg"}
            File.Delete(Path.Combine(folder, name))
        Next
        Directory.SetCurrentDirectory(oldFolder)
    End Sub

    Private Function WriteRoster(count As Integer) As String()
        ' Names run 名1 to 名count, so count 3 gives 名1, 名2, 名3; the array is returned for the
        ' assertions to compare against.
        Dim names = Enumerable.Range(1, count).Select(Function(i) "名" & i).ToArray()
        File.WriteAllLines(Path.Combine(folder, "抽奖名单.txt"), names)
        Return names
    End Function

    Private Function Open() As 抽奖.Form1
        Dim form As New 抽奖.Form1()
        forms.Add(form)
        form.Show()
        ' The short pump lets the form's load and layout code run before any assertion reads it.
        Pump(100)
        Return form
    End Function

    Private Shared Sub Pump(milliseconds As Integer)
        Dim clock = Stopwatch.StartNew()
        While clock.ElapsedMilliseconds < milliseconds
            ' Timers on this thread tick only while messages are dispatched, so waiting means
            ' pumping; the sleep keeps the loop from spinning.
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        End While
    End Sub

    Private Shared Function Slots(form As 抽奖.Form1) As Label()
        ' The order matters, because the saved winners are compared line by line against these
        ' labels.
        Return {form.Label1, form.Label2, form.Label3, form.Label4, form.Label5, form.Label6, form.Label7, form.Label8}
    End Function

    ' Runs action while a timer closes each message box that the form opens, and returns how many it
    ' closed. The timer also hands the form free names, so that a draw that would never end fails the
    ' test instead of hanging it.
    Private Shared Function Answered(form As 抽奖.Form1, action As Action) As Integer
        Dim closed = 0
        Using closer As New Windows.Forms.Timer With {.Interval = 300}
            AddHandler closer.Tick,
                Sub()
                    ' The snapshot is needed because closing a box changes Application.OpenForms
                    ' while it is being enumerated.
                    For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(other) other IsNot form).ToArray()
                        box.Close()
                        closed += 1
                    Next
                    form.roster = Enumerable.Range(1, 8).Select(Function(i) "新" & i).ToArray()
                End Sub
            closer.Start()
            action()
            ' The extra 400 ms allows at least one more 300 ms tick after the action returns.
            Pump(400)
        End Using
        Return closed
    End Function

    <Fact>
    Public Sub StartLoadsTheListsAndTheBackground()
        Dim names = WriteRoster(30)
        File.WriteAllText("中奖名单.txt", "名1" & vbNewLine & "名2")
        Dim form = Open()
        Assert.Equal(names, form.roster)
        Assert.Equal(30, form.rosterCount)
        Assert.Equal("名1" & vbNewLine & "名2", form.winnersText)
        Assert.Null(form.BackgroundImage)
        Assert.All(Slots(form), Sub(slot) Assert.False(slot.Visible))
        ' The button is centred, and CInt rounds half to even, so a width of 1000 and a button of
        ' 101 give 449.5 and then 450.
        Assert.Equal(CInt((form.Width - form.Button1.Width) / 2), form.Button1.Left)

        Using picture As New Bitmap(8, 8)
            picture.Save(Path.Combine(folder, "BK.jpg"), Imaging.ImageFormat.Jpeg)
        End Using
        ' A second form opened after the 8×8 JPEG is saved must show it.
        Assert.NotNull(Open().BackgroundImage)
    End Sub

    <Fact>
    Public Sub StartFlashStopSavesEightDifferentRosterNames()
        Dim names = WriteRoster(8)
        Dim form = Open()
        form.AcceptButton.PerformClick()
        Assert.True(form.Timer1.Enabled)
        Assert.Equal("停 止", form.Button1.Text)
        Pump(300)
        ' With exactly eight names, all eight labels must show a roster name after 300 ms of
        ' flashing.
        Assert.All(Slots(form), Sub(slot) Assert.True(slot.Visible AndAlso names.Contains(slot.Text)))

        form.AcceptButton.PerformClick()
        Assert.False(form.Timer1.Enabled)
        Assert.Equal("开 始", form.Button1.Text)
        Dim saved = File.ReadAllLines("中奖名单.txt")
        Assert.Equal(Slots(form).Select(Function(slot) slot.Text), saved)
        ' Comparing sorted copies proves the eight saved names are the eight roster names with no
        ' repeats.
        Assert.Equal(names.OrderBy(Function(name) name), saved.OrderBy(Function(name) name))

        ' A second draw has no free names left: it says so and leaves the winners as they are.
        form.AcceptButton.PerformClick()
        Pump(100)
        ' Exactly one message box must appear during the click run inside Answered, and the
        ' winners file must stay unchanged.
        Assert.Equal(1, Answered(form, AddressOf form.AcceptButton.PerformClick))
        Assert.Equal(saved, File.ReadAllLines("中奖名单.txt"))
    End Sub

    <Fact>
    Public Sub StartWithoutARosterSaysSoAndDoesNotFlash()
        Dim form = Open()
        Assert.Equal(1, Answered(form, AddressOf form.AcceptButton.PerformClick))
        Assert.False(form.Timer1.Enabled)
        Assert.Equal("开 始", form.Button1.Text)
    End Sub

    <Fact>
    Public Sub DrawSkipsEarlierWinnersAndKeepsThem()
        Dim names = WriteRoster(40)
        Dim earlier = String.Join(vbNewLine, names.Take(16))
        File.WriteAllText("中奖名单.txt", earlier)
        ' Moving the current folder away shows that the lists are still read from and written to
        ' the program's folder.
        Directory.SetCurrentDirectory(Path.GetTempPath())
        Dim form = Open()
        form.AcceptButton.PerformClick()
        Pump(100)
        form.AcceptButton.PerformClick()

        Dim text = File.ReadAllText(Path.Combine(folder, "中奖名单.txt"))
        Assert.StartsWith(earlier, text)
        ' Whatever follows the earlier winners is split into lines, and each of the eight must
        ' come from 名17 to 名40.
        Dim added = text.Substring(earlier.Length).Split({vbNewLine}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal(8, added.Length)
        Assert.All(added, Sub(name) Assert.Contains(name, names.Skip(16)))
    End Sub

    <Fact>
    Public Sub DoubleClickTurnsBorderlessAndLaysOutAgain()
        WriteRoster(30)
        Dim form = Open()
        form.FormBorderStyle = FormBorderStyle.Sizable
        form.WindowState = FormWindowState.Normal
        ' A bordered, normal 1000×700 window gives the double-click something to change.
        form.Size = New Size(1000, 700)
        Pump(100)
        ' OnMouseDoubleClick is protected, so it is called through reflection to raise the form's
        ' double-click handling.
        GetType(Control).GetMethod("OnMouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(form, {New MouseEventArgs(MouseButtons.Left, 2, 10, 10, 0)})

        Assert.Equal(FormBorderStyle.None, form.FormBorderStyle)
        Dim spare = form.Width - form.Label1.Width
        ' For example, a width of 1000 and a label width of 200 give 800 / 5 × 4 + 150 = 790.
        Assert.Equal(CInt(spare / 5 * 4 + 150), form.Label8.Left)
        Assert.Equal(CInt((form.Height - form.Label1.Height) / 3 - 30), form.Label8.Top)
        ' For example, a height of 700 and a button height of 60 give 640 / 4 × 3 = 480.
        Assert.Equal(CInt((form.Height - form.Button1.Height) / 4 * 3), form.Button1.Top)
    End Sub

    <Fact>
    Public Sub EscapeStopsAndQuits()
        WriteRoster(30)
        Dim form = Open()
        form.AcceptButton.PerformClick()
        ' Cancel is pressed while flashing, so the timer must stop and the shown form must close
        ' and be disposed.
        form.CancelButton.PerformClick()
        Pump(100)
        Assert.False(form.Timer1.Enabled)
        Assert.True(form.IsDisposed)
    End Sub
End Class
