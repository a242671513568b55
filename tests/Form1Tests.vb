<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program's jobs, through Form1's default instance, the one that My.Application starts.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' Two blank GIFs whose widths differ (8 and 16, both 8 high), so a test can tell which one
    ''' Form1 loaded from the image size alone; they are written to the temp folder once, when the
    ''' class is first used.
    ''' </summary>
    Private Shared ReadOnly gif As String = MakeGif("mastgif-a.gif", 8)
    Private Shared ReadOnly otherGif As String = MakeGif("mastgif-b.gif", 16)
    ''' <summary>
    ''' Text of the last message box that Answer found; only BadStoredIntervalShowsTheErrorMessage
    ''' reads it.
    ''' </summary>
    Private answered As String

    Private Shared Function MakeGif(name As String, width As Integer) As String
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), name)
        Using picture As New Bitmap(width, 8)
            picture.Save(path, Imaging.ImageFormat.Gif)
        End Using
        Return path
    End Function

    ''' <summary>Shows a new Form1 with these stored settings, as the program starts it.</summary>
    Private Function Start(a As String, label As String, Optional sett1 As String = "50", Optional answer As String = Nothing) As Form1
        ' Dropping the default instance makes the read below build a new Form1, and the settings
        ' are written before that so the new form starts from them.
        MastGif.My.Forms.Form1 = Nothing
        MastGif.My.Settings.a = a
        MastGif.My.Settings.label = label
        MastGif.My.Settings.sett1 = sett1
        Dim form = MastGif.My.Forms.Form1
        ' Answer must be armed before Show, because starting can open a modal dialog that blocks
        ' Show until the timer answers it from inside that dialog's message loop.
        If answer IsNot Nothing Then Me.Answer(answer)
        form.Show()
        Return form
    End Function

    ''' <summary>Runs the message loop for a while, so that the timers tick.</summary>
    Private Shared Sub Pump(milliseconds As Integer)
        ' The deadline is wall-clock time, and DoEvents lets pending timer ticks run on this
        ' thread between short sleeps.
        Dim until = Date.Now.AddMilliseconds(milliseconds)
        Do While Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>
    ''' Answers the next modal window as a user would: the file dialog opens file, a message box is
    ''' closed with OK, and its text is kept in answered.
    ''' </summary>
    Private Sub Answer(file As String)
        ' This reads Form1's default instance, so it must run after that instance exists, as Start
        ' ensures by calling it after the form is made.
        MastGif.My.Forms.Form1.OpenFileDialog1.FileName = file
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick,
            Sub()
                For Each window As Form In Application.OpenForms
                    If window.Modal Then
                        ' The timer stops on the first modal window it meets, so each call answers
                        ' exactly one window.
                        timer.Stop()
                        ' The field is read only where the window's type has it, so for a file
                        ' dialog answered keeps its old value.
                        Dim text = window.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                        If text IsNot Nothing Then answered = text.GetValue(window)
                        For Each button In window.Controls.OfType(Of Button)()
                            If button.Text = "Open" OrElse button.Text = "OK" Then button.PerformClick()
                        Next
                        Exit For
                    End If
                Next
            End Sub
        timer.Start()
    End Sub

    ''' <summary>
    ''' xUnit disposes the class after each test, so every test begins without a leftover Form1.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        MastGif.My.Forms.Form1 = Nothing
    End Sub

    <Fact>
    Public Sub ProgramStartsForm1AndMakesTheFolderBesideIt()
        ' The built program runs as its own process under mono and is polled for up to 100 × 100
        ' ms before it is killed.
        Dim program = GetType(Form1).Assembly.Location
        Dim folder = IO.Path.Combine(IO.Path.GetDirectoryName(program), "Hareketli Resimler")
        ' Removing the folder first means its presence afterwards can only come from this run.
        If IO.Directory.Exists(folder) Then IO.Directory.Delete(folder)
        Using running = Process.Start(New ProcessStartInfo("mono", """" & program & """") With {.UseShellExecute = False})
            For wait = 1 To 100
                If IO.Directory.Exists(folder) Then Exit For
                Threading.Thread.Sleep(100)
            Next
            running.Kill()
        End Using
        Assert.True(IO.Directory.Exists(folder))
    End Sub

    <Fact>
    Public Sub FirstStartShowsHelpOnceAndAsksForAGif()
        ' Empty a and label mean a first start; the dialog is answered with the 8-wide GIF, which
        ' becomes the stored label.
        Dim form = Start("", "", answer:=gif)
        Assert.Equal("Seçeneklere Bu İkona Sağ Tıklayarak Ulaşabilirsiniz.", form.NotifyIcon1.BalloonTipText)
        Assert.Equal("1", MastGif.My.Settings.a)
        Assert.Equal(gif, MastGif.My.Settings.label)
        Assert.Equal(New Size(8, 8), form.PictureBox1.Image.Size)
    End Sub

    <Fact>
    Public Sub LaterStartLoadsTheStoredGifAndStartsTheCycleAfterTwoSeconds()
        Dim form = Start("1", otherGif, answer:=gif)
        Assert.Equal("Çalışıyor...", form.NotifyIcon1.BalloonTipText)
        Assert.Equal(otherGif, form.Label2.Text)
        Assert.Equal(New Size(16, 8), form.PictureBox1.Image.Size)
        Assert.False(form.Timer2.Enabled)
        Assert.True(form.Timer3.Enabled)
        ' 2300 ms leaves a margin over the two-second delay before Timer3 hands over to Timer2.
        Pump(2300)
        Assert.True(form.Timer2.Enabled)
        Assert.False(form.Timer3.Enabled)
    End Sub

    <Fact>
    Public Sub LostGifAsksForAnotherAndStoresIt()
        ' The missing file in the temp folder makes Form1 ask for another GIF, and the 16-wide one
        ' chosen is what gets stored.
        Dim form = Start("1", IO.Path.Combine(IO.Path.GetTempPath(), "mastgif-lost.gif"), answer:=otherGif)
        Assert.Equal(otherGif, MastGif.My.Settings.label)
        Assert.Equal(New Size(16, 8), form.PictureBox1.Image.Size)
    End Sub

    <Fact>
    Public Sub CycleSavesTheShownFrameAsJpegAndGoesOnWithoutAnImage()
        ' The file is first filled with a PNG, so reading back a JPEG of 16 × 8 proves the cycle
        ' rewrote it from the shown frame.
        Dim data = Application.StartupPath & "\data.dat"
        Using stale As New Bitmap(1, 1)
            stale.Save(data, Imaging.ImageFormat.Png)
        End Using
        Dim form = Start("1", otherGif)
        form.Timer2.Start()
        Pump(300)
        Using saved As New Bitmap(data)
            Assert.Equal(Imaging.ImageFormat.Jpeg, saved.RawFormat)
            Assert.Equal(New Size(16, 8), saved.Size)
        End Using
        ' With no image shown, Timer2 must still be running after further ticks.
        form.PictureBox1.Image = Nothing
        Pump(300)
        Assert.True(form.Timer2.Enabled)
    End Sub

    <Fact>
    Public Sub StopAndStartKeepExactlyOneOfTheTwoItemsVisible()
        Dim form = Start("1", gif)
        form.DURDURToolStripMenuItem.PerformClick()
        ' After stopping, neither timer runs and only BAŞLAT is offered; starting enables Timer2
        ' at once, not through the delayed Timer3.
        Assert.False(form.Timer2.Enabled OrElse form.Timer3.Enabled)
        Assert.False(form.DURDURToolStripMenuItem.Available)
        Assert.True(form.BAŞLATToolStripMenuItem.Available)
        form.BAŞLATToolStripMenuItem.PerformClick()
        Assert.True(form.Timer2.Enabled)
        Assert.True(form.DURDURToolStripMenuItem.Available)
        Assert.False(form.BAŞLATToolStripMenuItem.Available)
    End Sub

    <Fact>
    Public Sub ChangingTheGifShowsAndStoresItAndRestartsTheDelayedStart()
        Dim form = Start("1", gif)
        ' Timer3 is stopped first, so finding it enabled after the change proves the change
        ' restarted it.
        form.Timer3.Stop()
        Answer(otherGif)
        form.GİFİDEĞİŞTİRToolStripMenuItem.PerformClick()
        Assert.Equal(otherGif, MastGif.My.Settings.label)
        Assert.Equal(New Size(16, 8), form.PictureBox1.Image.Size)
        Assert.True(form.Timer3.Enabled)
    End Sub

    <Fact>
    Public Sub SettingsWindowSetsTheIntervalAndClosingItResumesTheCycle()
        Dim form = Start("1", gif)
        form.AYARLARToolStripMenuItem.PerformClick()
        Assert.False(form.Timer2.Enabled)
        ' The End key, as a user presses it on the bar, moves it to its maximum.
        GetType(TrackBar).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(MastGif.My.Forms.Form2.TrackBar1, {New KeyEventArgs(Keys.End)})
        ' Reload reads the stored file again, showing that the scroll handler saved the new
        ' interval rather than only holding it in memory.
        MastGif.My.Settings.Reload()
        Assert.Equal("1000", MastGif.My.Settings.sett1)
        Assert.Equal("1000", form.TextBox1.Text)
        Assert.Equal(1000, form.Timer2.Interval)
        MastGif.My.Forms.Form2.Close()
        ' The wait gives durbas time to resume the cycle after the settings window closes.
        Pump(1000)
        Assert.True(form.Timer2.Enabled)
        Assert.True(form.DURDURToolStripMenuItem.Available)
        form.AYARLARToolStripMenuItem.PerformClick()
        ' The reopened window is a new one, so 1000 here comes from TextBox1 when it loads.
        Assert.Equal(1000, MastGif.My.Forms.Form2.TrackBar1.Value)
        MastGif.My.Forms.Form2.Close()
    End Sub

    <Fact>
    Public Sub ClosingStoresTheShownGifPath()
        Dim form = Start("1", gif)
        ' The path shown in Label2, not the one loaded, is what closing must store.
        form.Label2.Text = otherGif
        form.Close()
        MastGif.My.Settings.Reload()
        Assert.Equal(otherGif, MastGif.My.Settings.label)
    End Sub

    <Fact>
    Public Sub BadStoredIntervalShowsTheErrorMessage()
        ' With "abc" stored as the interval, the message box that appears is answered and its text
        ' kept in answered for the check.
        Start("1", gif, "abc", gif)
        Assert.Equal("Dosya oluşturmak için yetki yok.", answered)
    End Sub

    <Fact>
    Public Sub SavingKeepsDefaultSettingsThatWereNotRead()
        Dim fresh As New MastGif.My.MySettings()
        ' Only a is set before saving, so sett1 is never read; the new instance still finding the
        ' default 50 shows that Save kept the unread value.
        fresh.Reset()
        fresh.a = "1"
        fresh.Save()
        Assert.Equal("50", New MastGif.My.MySettings().sett1)
    End Sub
End Class
