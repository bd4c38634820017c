' One test a job of Form1 (../shared/JOBS.md), driven as a user would through the window's own
' controls. Each runs in a new temporary current directory, one at a time, with stubs/ in front
' of PATH and ALSA's default device pointed at stubs/asound.conf.
Public Class Form1Tests
    Implements IDisposable

    Private Shared ReadOnly Stubs As String =
        Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs"))
    Private ReadOnly Window As New TSM07.Form1()

    Shared Sub New()
        Environment.SetEnvironmentVariable("PATH", Stubs & ":" & Environment.GetEnvironmentVariable("PATH"))
        Environment.SetEnvironmentVariable("ALSA_CONFIG_PATH", "/usr/share/alsa/alsa.conf:" & Stubs & "/asound.conf")
    End Sub

    Public Sub New()
        Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Window.Show()
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Window.Dispose()
    End Sub

    Private Function Find(name As String) As Control
        Return Window.Controls(name)
    End Function

    ' Raises a control's event through its protected On... method, as a user's action would.
    Private Shared Sub Raise(target As Control, method As String)
        target.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(target, {EventArgs.Empty})
    End Sub

    ' Runs a user's action; the first window it opens beside Form1 is handed to answer.
    Private Sub Answering(action As Action, answer As Action(Of Form))
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick,
            Sub()
                Dim dialog = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f IsNot Window)
                If dialog Is Nothing Then Return
                timer.Stop()
                answer(dialog)
            End Sub
        timer.Start()
        action()
        timer.Dispose()
    End Sub

    ' Clicks a button; returns the text of the message box that the click shows, closed at once, or
    ' Nothing where it shows none.
    Private Function Click(button As String) As String
        Dim text As String = Nothing
        Answering(Sub() CType(Find(button), Button).PerformClick(),
                  Sub(box)
                      text = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)
                      box.Close()
                  End Sub)
        Return text
    End Function

    Private Shared Function Descendants(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(Descendants(c)))
    End Function

    ' Picks the input through the Input File box's dialog.
    Private Sub Pick(file As String)
        Answering(Sub() Raise(Find("InputFile"), "OnClick"),
                  Sub(dialog)
                      Dim all = Descendants(dialog).ToList()
                      all.OfType(Of ComboBox)().First(Function(c) c.Text = "default.html").Text = file
                      all.OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
                  End Sub)
    End Sub

    Private Shared Function Run(program As String, arguments As String) As String
        Dim p = Process.Start(New ProcessStartInfo(program, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim output = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return output
    End Function

    ' A test signal of 2 seconds, made with sox.
    Private Shared Function MakeWav() As String
        Run("sox", "-n -r 16000 -b 16 -c 1 voice.wav synth 2 sine 300-900")
        Return Path.GetFullPath("voice.wav")
    End Function

    ' The length of a WAV file; 0 while it is missing or sox has not yet written its header.
    Private Shared Function Seconds(file As String) As Double
        Return Val(Run("soxi", "-D " & file))
    End Function

    Private Shared Sub WaitFor(condition As Func(Of Boolean))
        Dim until = DateTime.Now.AddSeconds(20)
        While Not condition() AndAlso DateTime.Now < until
            Threading.Thread.Sleep(100)
            Application.DoEvents()
        End While
    End Sub

    <Fact>
    Public Sub StartOpensTheWindowWithRatioOneAndSliderAt100()
        Dim ratio As String = Nothing, slider As Integer() = Nothing, frame As Integer
        Answering(Sub() GetType(TSM07.Form1).Assembly.EntryPoint.Invoke(Nothing, {New String() {}}),
                  Sub(started)
                      Dim bar = CType(started.Controls("TrackBar1"), TrackBar)
                      ratio = started.Controls("Alpha").Text
                      slider = {bar.Value, bar.Minimum, bar.Maximum, bar.TickFrequency}
                      Using picture As New Drawing.Bitmap(started.ClientSize.Width, started.ClientSize.Height)
                          started.DrawToBitmap(picture, New Drawing.Rectangle(Drawing.Point.Empty, started.ClientSize))
                          frame = picture.GetPixel(20, 180).ToArgb()
                      End Using
                      started.Close()
                  End Sub)
        Assert.Equal("1", ratio)
        Assert.Equal({100, 25, 400, 25}, slider)
        Assert.Equal(Drawing.Color.Gray.ToArgb(), frame)
    End Sub

    <Fact>
    Public Sub PickingTheInputShowsItsPathAndCopiesItTo1Wav()
        Dim input = MakeWav()
        Pick(input)
        Assert.Equal(input, Find("InputFile").Text)
        Assert.Equal(File.ReadAllBytes(input), File.ReadAllBytes("1.wav"))
    End Sub

    <Fact>
    Public Sub SliderSetsTheRatio()
        Dim slider = CType(Find("TrackBar1"), TrackBar)
        slider.Value = 150
        Raise(slider, "OnScroll")
        Assert.Equal("1.5", Find("Alpha").Text)
    End Sub

    <Fact>
    Public Sub ConversionWritesTheStretchedOutput()
        Pick(MakeWav())
        Find("Alpha").Text = "1.5"
        Click("Button1")
        Assert.Equal("voice_1.5.wav", Find("OutputFile").Text)
        WaitFor(Function() Seconds("voice_1.5.wav") > 2.9)
        Assert.InRange(Seconds("voice_1.5.wav"), 2.9, 3.1)
    End Sub

    <Fact>
    Public Sub ConversionClampsTheRatioAndRemovesThePreviousOutput()
        Pick(MakeWav())
        Click("Button1")
        WaitFor(Function() File.Exists("voice_1.wav"))
        Find("Alpha").Text = "9"
        Click("Button1")
        Assert.Equal("4", Find("Alpha").Text)
        Assert.Equal(400, CType(Find("TrackBar1"), TrackBar).Value)
        Assert.False(File.Exists("voice_1.wav"))
        Find("Alpha").Text = ""
        Assert.Equal("Please enter a numeric ratio before conversion.", Click("Button1"))
    End Sub

    ' The data of a WAV file, after its 44-byte header.
    Private Shared Function Samples(file As String) As Byte()
        Return IO.File.ReadAllBytes(file).Skip(44).ToArray()
    End Function

    ' The sound-card stand-in keeps its last buffer until the device closes, so what has reached
    ' played.wav is a leading part of what was played.
    Private Shared Sub AssertPlayed(file As String)
        WaitFor(Function() IO.File.Exists("played.wav") AndAlso New FileInfo("played.wav").Length > 44)
        Dim played = Samples("played.wav")
        Assert.NotEmpty(played)
        Assert.Equal(Samples(file).Take(played.Length), played)
    End Sub

    <Fact>
    Public Sub PlayingTheInputSendsItToTheSoundCard()
        Dim input = MakeWav()
        Pick(input)
        Click("Button2")
        AssertPlayed(input)
        Click("Button3")
    End Sub

    <Fact>
    Public Sub PlayingTheOutputSendsItToTheSoundCard()
        Pick(MakeWav())
        Find("Alpha").Text = "0.5"
        Click("Button1")
        WaitFor(Function() Seconds("voice_0.5.wav") > 0.9)
        Click("Button5")
        AssertPlayed("voice_0.5.wav")
        Click("Button4")
    End Sub

    ' Whether the viewer stand-in, gnuplot (which Mono names after its file, gnuplot-x11), runs in
    ' the test's current directory.
    Private Shared Function ViewerRuns() As Boolean
        Return Process.GetProcessesByName("gnuplot-x11").Any(Function(p) Run("readlink", "/proc/" & p.Id & "/cwd").Trim() = Environment.CurrentDirectory)
    End Function

    <Fact>
    Public Sub DisplayCopiesTheOutputTo2WavAndStartsTheViewer()
        Pick(MakeWav())
        Click("Button1")
        WaitFor(Function() Seconds("voice_1.wav") > 1.9)
        Click("Button6")
        Assert.Equal(File.ReadAllBytes("voice_1.wav"), File.ReadAllBytes("2.wav"))
        WaitFor(AddressOf ViewerRuns)
        Assert.True(ViewerRuns())
    End Sub

    <Fact>
    Public Sub MissingFilesAreReportedAndNothingRuns()
        Assert.Equal("Please select input file before conversion.", Click("Button1"))
        Assert.Equal("Input file does not exist.", Click("Button2"))
        Assert.Equal("Input file does not exist.", Click("Button6"))
        Pick(MakeWav())
        Assert.Equal("Output file does not exist.", Click("Button5"))
        Assert.Equal("Output file does not exist.", Click("Button6"))
        Threading.Thread.Sleep(500)
        Assert.Equal({"1.wav", "voice.wav"}, Directory.GetFiles(".").Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
    End Sub

    <Fact>
    Public Sub ClosingRemovesTheFilesItMade()
        Pick(MakeWav())
        Click("Button1")
        WaitFor(Function() Seconds("voice_1.wav") > 1.9)
        Click("Button6")
        Window.Close()
        Assert.Equal({"voice.wav"}, Directory.GetFiles(".").Select(Function(f) Path.GetFileName(f)))
    End Sub
End Class
