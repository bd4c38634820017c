' Lets the user pick a WAV file, convert it with a chosen ratio by launching the external tsmc
' program, play the input or output in the background, and hand the result to the external DispWav
' program. The ratio is held in the Alpha text box and in the trackbar, kept in step at a scale of
' 100 trackbar units per 1.0 of ratio. Conversion and display both pass data through fixed working
' files in the current directory: 1.wav for the input copy and 2.wav for the output copy. The
' closing handler deletes these files along with the last output file.
Imports Microsoft
Imports System.IO
Imports System.ComponentModel
Public Class Form1
    Dim InFile As String
    Dim InFileName As String
    Dim OutFile As String
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Ratio 1.0 matches the trackbar's starting value of 100.
        Alpha.Text = 1.0
        ' The range 25 to 400 mirrors the 0.25 to 4.0 clamp in Button1_Click, so the assignment on
        ' TrackBar1.Value there stays in range.
        TrackBar1.Minimum = 25
        TrackBar1.Maximum = 400
        TrackBar1.Value = 100
        TrackBar1.TickFrequency = 25
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Not File.Exists(InputFile.Text) Then
            MessageBox.Show("Please select input file before conversion.")
            Exit Sub
        End If
        If Not IsNumeric(Alpha.Text) Then
            MessageBox.Show("Please enter a numeric ratio before conversion.")
            Exit Sub
        End If
        ' OutFile still holds the previous conversion's name at this point, so this removes the
        ' prior output. On the first click OutFile is Nothing and File.Exists returns False.
        If File.Exists(OutFile) Then File.Delete(OutFile)
        ' The comparisons convert the text to Double implicitly, so an entry of "5" becomes 4 and
        ' the trackbar is set to 400.
        If Alpha.Text > 4.0 Then
            Alpha.Text = 4.0
        End If
        If Alpha.Text < 0.25 Then
            Alpha.Text = 0.25
        End If
        TrackBar1.Value = Alpha.Text * 100
        Console.WriteLine(Alpha.Text)
        OutputFile.Text = ""
        InFileName = Path.GetFileNameWithoutExtension(InputFile.Text)
        ' A relative name in the current directory; for example, song.wav at ratio 1.5 gives
        ' song_1.5.wav.
        OutFile = InFileName & "_" & Alpha.Text & ".wav"
        OutputFile.AppendText(OutFile)
        ' The converter always reads the fixed name 1.wav, a copy of the input file. Shell
        ' returns without waiting, so the output file may not exist yet when this handler ends.
        File.Copy(InputFile.Text, "1.wav", True)
        ' The output name is quoted so that a name with spaces stays one argument.
        Shell("tsmc 1.wav """ & OutFile & """ " & Alpha.Text, vbNormalFocus)
        Console.WriteLine("tsmc 1.wav " & OutFile & " " & Alpha.Text)
    End Sub
    Private Sub InputFile_Click(sender As Object, e As EventArgs) Handles InputFile.Click
        Dim dialog As New OpenFileDialog()
        dialog.FileName = "default.html"
        dialog.Filter =
        "HTMLファイル(*.html;*.htm)|*.html;*.htm|すべてのファイル(*.*)|*.wav"
        dialog.FilterIndex = 2
        dialog.Title = "開くファイルを選択してください"
        dialog.RestoreDirectory = True
        dialog.CheckFileExists = True
        dialog.CheckPathExists = True
        If dialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Console.WriteLine(dialog.FileName)
            InFile = Path.GetFullPath(dialog.FileName)
            InputFile.Text = ""
            InputFile.AppendText(InFile)
            ' Makes 1.wav exist as soon as a file is chosen; Button1_Click copies it again before
            ' converting.
            File.Copy(InFile, "1.wav", True)
            InFileName = Path.GetFileNameWithoutExtension(dialog.FileName)
        End If
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If Not File.Exists(InputFile.Text) Then
            MessageBox.Show("Input file does not exist.")
            Exit Sub
        End If
        My.Computer.Audio.Play(InputFile.Text, AudioPlayMode.Background)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        My.Computer.Audio.Stop()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' Because tsmc runs without being waited for, this check can fail right after a conversion
        ' starts.
        If Not File.Exists(OutputFile.Text) Then
            MessageBox.Show("Output file does not exist.")
            Exit Sub
        End If
        My.Computer.Audio.Play(OutputFile.Text, AudioPlayMode.Background)

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        My.Computer.Audio.Stop()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        If Not File.Exists(InputFile.Text) Then
            MessageBox.Show("Input file does not exist.")
            Exit Sub
        End If
        If Not File.Exists(OutputFile.Text) Then
            MessageBox.Show("Output file does not exist.")
            Exit Sub

        End If
        ' OutFile and OutputFile.Text hold the same name once a conversion has run.
        File.Copy(OutFile, "2.wav", True)
        ' No arguments are passed, so the fixed name 2.wav is the only hand-off shown.
        Shell("DispWav", vbNormalFocus)
        Console.WriteLine("DispWav")
    End Sub

    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) _
            Handles MyBase.Closing
        If File.Exists(OutFile) Then File.Delete(OutFile)
        If File.Exists("1.wav") Then File.Delete("1.wav")
        If File.Exists("2.wav") Then File.Delete("2.wav")
        If File.Exists("Log.txt") Then File.Delete("Log.txt")
    End Sub

    Private Sub TrackBar1_Scroll(sender As Object, e As EventArgs) Handles TrackBar1.Scroll
        ' A trackbar value of 150 gives a ratio of 1.5.
        Alpha.Text = TrackBar1.Value / 100
        TrackBar1.LargeChange = 5
        TrackBar1.SmallChange = 1
    End Sub

    Private Sub Form1_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        e.Graphics.DrawRectangle(Pens.Gray, 20, 137, 535, 83)
    End Sub
End Class
