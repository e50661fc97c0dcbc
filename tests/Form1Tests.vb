' The jobs of Form1, run as a click runs them. Every record has the 27 header lines that 檔頭行數 holds by default.
Public Class Form1Tests

    ''' <summary>
    ''' Writes 27 "header" lines and then the given lines, replacing any existing content at the
    ''' path, and returns the path so a test can put it in FileName.
    ''' </summary>
    Private Shared Function Record(lines As IEnumerable(Of String), Optional path As String = Nothing) As String
        path = If(path, IO.Path.GetTempFileName())
        IO.File.WriteAllLines(path, Enumerable.Repeat("header", 27).Concat(lines))
        Return path
    End Function

    ' Whole sine waves about a mean level of 1.5, each starting on a sample at that level: two of height 3 and
    ' period 20 samples, two of 6 and 30, two of 1 and 20, with one sample before and two after to close them.
    Private Shared Function Waves() As IEnumerable(Of String)
        Dim levels As New List(Of Double)
        ' Gives sample j of a wave with the given height and period in samples; for height 3,
        ' period 20, j = 5 the level is 1.5 + 1.5 × sin(π/2) = 3.0.
        Dim add = Sub(height As Double, period As Integer, j As Integer) levels.Add(1.5 + height / 2 * Math.Sin(2 * Math.PI * j / period))
        ' The last sample of a height-3 wave lies just below the mean, so the record enters the
        ' first wave crossing upward through 1.5.
        add(3, 20, 19)
        ' The loop adds 20 + 20 + 30 + 30 + 20 + 20 = 140 samples, so the record holds 143 values
        ' in all.
        For Each height In {3, 3, 6, 6, 1, 1}
            Dim period = If(height = 6, 30, 20)
            For j = 0 To period - 1
                add(height, period, j)
            Next
        Next
        add(3, 20, 0)
        add(3, 20, 1)
        Return levels.Select(Function(v) v.ToString("f6"))
    End Function

    Private Shared Sub Click(form As Form1, button As String)
        CType(form.Controls(button), Button).PerformClick()
    End Sub

    Private Shared Function Analyse(form As Form1, endPoint As String) As Form1
        form.Controls("StartP").Text = "1"
        form.Controls("EndP").Text = endPoint
        form.Controls("SampleTime").Text = "0.5"
        ' With 0.5 time units per sample, a 20-sample wave lasts 10 and a 30-sample wave lasts 15.
        Click(form, "Button2")
        Return form
    End Function

    <Fact>
    Public Sub StartOpensTheMainWindow()
        Using program = Process.Start("mono", """" & GetType(Form1).Assembly.Location & """")
            Try
                ' WaitForExit returning False means the process was still running after five
                ' seconds, which is taken to show that the window stayed open.
                Assert.False(program.WaitForExit(5000))
            Finally
                ' Kill runs in Finally so the launched program never outlives the test.
                program.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub PlotDrawsAThinTrace()
        Using form As New Form1()
            form.Show()
            form.Controls("FileName").Text = Record(Enumerable.Range(0, 3456).Select(Function(i) Math.Sin(2 * Math.PI * i / 100).ToString("f4")))
            Click(form, "Button1")
            Assert.Equal("3456", form.Controls("DataN").Text)
            Dim box = form.Controls("PictureBox1")
            Using shot As New Bitmap(box.Width, box.Height), g = Graphics.FromImage(shot)
                ' CopyFromScreen reads what is actually drawn on screen, so the form has to be
                ' shown and left uncovered.
                g.CopyFromScreen(box.PointToScreen(Point.Empty), Point.Empty, shot.Size)
                Dim widest = 0, last = 0
                For x = 0 To shot.Width - 1
                    Dim column = x
                    Dim blue = Enumerable.Range(0, shot.Height).Where(Function(y) shot.GetPixel(column, y).ToArgb() = Color.Blue.ToArgb()).ToList()
                    ' Widest is the vertical spread of exactly Color.Blue pixels within a single
                    ' column, so a thick trace would push it past 40.
                    If blue.Count > 0 Then widest = Math.Max(widest, blue.Max() - blue.Min())
                    If blue.Count > 0 Then last = x
                Next
                Assert.InRange(widest, 1, 40)
                ' The labels give 3500 samples to the width, so the last sample falls at 3456/3500 of it.
                Assert.InRange(last, 3456 * box.Width \ 3500 - 3, 3456 * box.Width \ 3500 + 3)
            End Using
            ' Past the 20000 that the form names, reading stops where Button2's does.
            form.Controls("FileName").Text = Record(Enumerable.Repeat("1", 20100))
            Click(form, "Button1")
            Assert.Equal("20001", form.Controls("DataN").Text)
        End Using
    End Sub

    <Fact>
    Public Sub ReadingKeepsTheFirstValueAndStopsAtText()
        Using form As New Form1()
            form.Show()
            form.Controls("FileName").Text = Record({"9", "1", "2", "3"})
            Click(form, "Button1")
            Assert.Equal("4", form.Controls("DataN").Text)
            ' A MeanW of 3.750 is (9 + 1 + 2 + 3) / 4, which shows the first value after the
            ' header is kept.
            Assert.Equal("3.750", Analyse(form, "5").Controls("MeanW").Text)
            Assert.Equal("4", form.Controls("DataN").Text)
            form.Controls("FileName").Text = Record({"1", "2", "end", "4"})
            Click(form, "Button1")
            Assert.Equal("2", form.Controls("DataN").Text)
        End Using
    End Sub

    <Fact>
    Public Sub AnalysisGivesTheWavesOfTheRecord()
        Using form As New Form1()
            form.Show()
            form.Controls("FileName").Text = Record(Waves())
            Analyse(form, "144")
            Dim results = {"MaxH", "MaxT", "H1_3", "T1_3", "MeanH", "MeanT", "Number", "MeanW"}.Select(Function(name) form.Controls(name).Text)
            ' Mean height is 20 / 6 = 3.333, mean period is (4 × 10 + 2 × 15) / 6 = 11.667, and
            ' the highest third of the six waves is the two waves of height 6 and period 15.
            Assert.Equal({"6.000", "15.000", "6.000", "15.000", "3.333", "11.667", "6", "1.500"}, results)
        End Using
    End Sub

    <Fact>
    Public Sub ResetRestoresTheDefaults()
        ' The relative path "test.txt" resolves against the current directory, so Record and
        ' Button1's default file name both point to the same temp file.
        Environment.CurrentDirectory = IO.Path.GetTempPath()
        Record(Waves(), "test.txt")
        Using form As New Form1()
            form.Show()
            Click(form, "Button1")
            Analyse(form, "144")
            Click(form, "Button3")
            For Each name In {"DataN", "MaxH", "MaxT", "H1_10", "T1_10", "H1_3", "T1_3", "MeanH", "MeanT", "Number", "MeanW"}
                ' Trim allows a field that Button3 clears to blanks to count as empty.
                Assert.Equal("", form.Controls(name).Text.Trim())
            Next
            Assert.Equal({"test.txt", "27", "1"}, {"FileName", "LineH", "StartP"}.Select(Function(name) form.Controls(name).Text))
            form.Controls("EndP").Text = "144"
            form.Controls("SampleTime").Text = "0.5"
            ' Button2 is clicked without reading again after the reset, yet it still finds all six
            ' waves in test.txt.
            Click(form, "Button2")
            Assert.Equal("6", form.Controls("Number").Text)
        End Using
    End Sub
End Class
