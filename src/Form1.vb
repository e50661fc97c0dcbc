' Reads a column of numeric readings from a text file after skipping a set number of header lines,
' then either plots them or computes wave statistics from them. Button1 parses the file, scales
' the values about the vertical middle of PictureBox1 and draws a grid, labels and the trace
' through the form-level Graphics object g1. Button2 rereads the file, keeps the StartP–EndP
' window, splits it into waves at upward crossings of the mean level, and reports maximum,
' highest-tenth, highest-third and mean heights and periods. Button3 clears what g1 drew and
' resets the input boxes.
Imports System.IO
Public Class Form1
    ''' <summary>
    ''' Kept at form level so Button3 can clear the drawing; Button1 disposes the previous object
    ''' before creating a new one.
    ''' </summary>
    Dim g1 As Graphics
    Dim pen As New Pen(Color.Blue)
    Dim brush As New SolidBrush(Color.Black)
    Dim myfont As New Font("Arial", 11)
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim fname As String
        Dim ltop As Integer
        Dim i, n As Integer
        Dim s As String
        ' Samples are stored from index 1 up; index 0 is unused, and a file with more than 20001
        ' readings stops at the catch when the next index runs past the array.
        Dim d(20001) As Double
        Dim maxd As Double
        Dim h(20001) As Double
        'get file name
        fname = FileName.Text
        'get title line number
        ltop = Integer.Parse(LineH.Text)
        'open file
        Dim sr As TextReader = My.Computer.FileSystem.OpenTextFileReader(fname, System.Text.Encoding.Default)
        'check title line
        If ltop <> 0 Then
            For i = 1 To ltop
                s = sr.ReadLine()
            Next
        End If
        'read file
        Try
            ' Reading ends through the exception handler: at end of file ReadLine returns Nothing
            ' and Double.Parse throws before n is incremented, so n counts the parsed lines (three
            ' data lines give n = 3). A non-numeric line also stops reading early.
            n = 1
            s = sr.ReadLine()
            h(n) = Double.Parse(s)
            While Not s Is Nothing
                s = sr.ReadLine()
                h(n + 1) = Double.Parse(s)
                n = n + 1
            End While
        Catch ex As Exception
        Finally
            sr.Close()
        End Try
        DataN.Text = n.ToString()

        '---------------------畫圖
        '宣告繪圖工具-----------------------
        If g1 IsNot Nothing Then g1.Dispose()
        g1 = PictureBox1.CreateGraphics()
        '定義位置尺寸變數------------------
        Dim vPicH, vPicW As Integer '畫框的高度,寬度
        vPicH = PictureBox1.Height
        vPicW = PictureBox1.Width

        Dim vXsP, vYsP As Integer  '起始座標，x軸與原點重疊，都是0
        Dim vXsN, vYsN As Integer  '單位數，中線
        vXsP = 0
        vYsP = 0
        ' vXsN is the number of 100-pixel columns (1000 px gives 10); vYsN is the midline where a
        ' zero reading is drawn.
        vXsN = CInt(vPicW / 100)
        vYsN = CInt(vPicH / 2)

        '定義功能
        Dim vYs, vPts As Integer '第一點的y座標，第二點的x座標
        Dim vXt As Double
        Dim vPtv, vi, vk As Integer
        Dim vStr As String             'x軸放標籤時轉字串
        Dim vPtt As Integer        '第二點的y座標

        '建軸線
        'x軸
        pen.Color = Color.LightGray
        pen.Width = 2
        g1.DrawLine(pen, vXsP, vYsP, vPicW, vYsP)
        'x軸中線
        g1.DrawLine(pen, vXsP, vYsN, vPicW, vYsN)
        'x軸下線
        g1.DrawLine(pen, vXsP, vPicH, vPicW, vPicH)
        'y軸
        g1.DrawLine(pen, vXsP, vYsP, vXsP, vPicH)
        'y軸右線
        g1.DrawLine(pen, vPicW, vYsP, vPicW, vPicH)

        pen.Color = Color.LightBlue
        'h軸的比例
        maxd = Math.Abs(h(1))
        For i = 2 To n
            If Math.Abs(h(i)) > maxd Then
                maxd = Math.Abs(h(i))
            End If
        Next
        For i = 1 To n
            ' Maps ±maxd onto 0..2*vYsN; with vYsN = 100, a value of maxd/2 lands at y = 150, so
            ' positive readings appear below the midline because screen y grows downward.
            d(i) = h(i) / maxd * vYsN + vYsN
        Next

        'x軸的顯示比例(間隔 Int(n/100)*100
        Dim vTime As Integer
        pen.Color = Color.LightGray
        ' Rounds n up past the next multiple of 100, e.g. n = 3450 gives 3500 and n = 3500 gives
        ' 3600; grid lines fall every 100 pixels with short ticks halfway between.
        vTime = (Int(n / 100) + 1) * 100
        For i = 1 To vTime Step 100
            g1.DrawLine(pen, i, vYsP, i, vPicH)
            g1.DrawLine(pen, i + 50, vPicH - 15, i + 50, vPicH) 'y-50~100
        Next i

        '座標軸顯示值設定
        Dim vspace1 As Integer     'x軸將畫面寬度(1000)切10份x軸格數(100)得10
        Dim vspace2 As Integer     'n1資料數10000/10
        ' vspace1 is the pixel spacing between labels and vspace2 the sample count each label step
        ' represents; labels sit at y = 120, shifted 50 pixels left.
        vspace1 = CInt(vPicW / vXsN)
        vspace2 = CInt(vTime / vXsN)
        vXt = 1
        'X軸顯示
        For i = 2 To vXsN + 2
            vi = (i - 1) * vspace1
            vk = (i - 1) * vspace2
            vStr = vk.ToString
            g1.DrawString(vStr, myfont, brush, vi - 50, 120)
        Next
        '資料與座標數的比例判斷與模擬
        Dim vTn As Double  'y軸數量=x軸數量/x軸畫面寬度(vTime/vPicW)
        ' Samples per pixel, with a minimum of 1, so the labels' scale fits the trace. For 3500
        ' samples over 1000 pixels, vTn and vXt are 3.5.
        vTn = vTime / vPicW
        If vTn > 1 Then
            If (vTn - Int(vTn) = 0) Then
                vXt = Int(vTn)
            End If
            If (vTn - Int(vTn)) <> 0 Then
                vXt = vTn
            End If
        End If
        If vTn <= 1 Then
            vXt = 1
        End If

        pen.Color = Color.Blue
        '模式1   x軸比率X1軸，線段頭小於n，連續線段
        'n<x軸
        For vPtv = 2 To vPicW
            ' Each pixel column draws one segment between samples vXt*(vPtv-1) and vXt*vPtv; the
            ' Double index is rounded to an Integer, so with vXt = 3.5 pixel 3 joins samples 7 and
            ' 10. Drawing stops once the sample index passes n.
            If (vXt * vPtv <= n) Then
                vPts = vPtv + 1
                vYs = d(vXt * (vPtv - 1))
                vPtt = d(vXt * vPtv)
                g1.DrawLine(pen, vPtv, vYs, vPts, vPtt)

            End If
        Next

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim fname As String
        Dim ltop As Integer
        Dim i, n, lb, le As Integer
        Dim s As String
        Dim h(20001) As Double
        Dim hs(20001) As Double
        Dim tt(20001) As Double
        Dim pz(20001) As Integer
        Dim k, k1, k2, n1, n2, n3, nt As Integer
        Dim Hm, Tm, vH1_10, vT1_10, vH1_3, vT1_3, Hmean, Tmean, Wmean, SampleT As Double
        Dim t0, t1, m2 As Double
        Dim t2, cm, cb As Double
        Dim Hmax, Hmin, dm, db As Double

        fname = FileName.Text
        ltop = Integer.Parse(LineH.Text)
        ' lb and le are 1-based sample positions; the window has le - lb samples, so sample le
        ' itself is left out.
        lb = Integer.Parse(StartP.Text)
        le = Integer.Parse(EndP.Text)
        SampleT = Double.Parse(SampleTime.Text)
        'open file
        Dim sr As TextReader = My.Computer.FileSystem.OpenTextFileReader(fname, System.Text.Encoding.Default)
        'check title line
        If ltop <> 0 Then
            For i = 1 To ltop
                s = sr.ReadLine()
            Next
        End If
        'input data
        Try
            n = 1
            s = sr.ReadLine()
            h(n) = Double.Parse(s)
            While Not s Is Nothing
                s = sr.ReadLine()
                h(n + 1) = Double.Parse(s)
                n = n + 1
            End While
        Catch ex As Exception
        Finally
            sr.Close()
        End Try
        DataN.Text = n.ToString()
        'calculate hs and tt
        n1 = 0 'n1 is the point whose height is above mean water level
        n2 = 0
        n3 = le - lb
        For i = 1 To n3
            ' Shifts the window down to start at index 1; this in-place copy is sound because the
            ' source index lb+i-1 is never below i.
            h(i) = h(lb + i - 1)
        Next
        Wmean = 0
        For i = 1 To n3
            Wmean = Wmean + h(i)
        Next
        Wmean = Wmean / n3
        'find the points that go through mean water level
        k = 1
        For i = 1 To n3 - 1
            ' Records each upward crossing as the first sample at or above the mean. k ends one
            ' past the crossing count, so k1 = k - 2 is the number of complete waves between
            ' consecutive crossings (5 crossings give k1 = 4).
            If (h(i) < Wmean And h(i + 1) >= Wmean) Then
                pz(k) = i + 1
                k = k + 1
            End If
        Next
        k1 = k - 2
        'find the hs and tt
        For i = 1 To k1
            'find the time that go through mean water level going up
            t0 = Wmean - h(pz(i) - 1)
            m2 = h(pz(i)) - Wmean
            ' Linear interpolation of the crossing time: if h(pz-1) is 0.1 below the mean and
            ' h(pz) is 0.3 above, t1 = pz - 0.3/0.4 = pz - 0.75.
            t1 = pz(i) - m2 / (t0 + m2)
            'find the time that go through mean water level going down
            t0 = Wmean - h(pz(i + 1) - 1)
            m2 = h(pz(i + 1)) - Wmean
            t2 = pz(i + 1) - m2 / (t0 + m2)
            tt(i) = (t2 - t1) * SampleT
            'find the crest and trough
            Hmax = -10000
            Hmin = 10000
            ' Using >= and <= means the last of several equal extremes is the one chosen.
            For k2 = pz(i) To pz(i + 1) - 1
                If (h(k2) >= Hmax) Then
                    Hmax = h(k2)
                    n1 = k2
                End If
                If (h(k2) <= Hmin) Then
                    Hmin = h(k2)
                    n2 = k2
                End If
            Next
            'make sure n1 is the crest not vallue
            cm = 0.5 * (h(n1 - 1) - 2 * h(n1) + h(n1 + 1))
            cb = 0.5 * (h(n1 + 1) - h(n1 - 1))
            If (Math.Abs(cm) > 0.000001) Then
                Hmax = Hmax - cb * cb / (4 * cm)
            End If
            'correct the trough
            dm = 0.5 * (h(n2 - 1) - 2 * h(n2) + h(n2 + 1))
            db = 0.5 * (h(n2 + 1) - h(n2 - 1))
            If (Math.Abs(dm) > 0.000001) Then
                Hmin = Hmin - db * db / (4 * dm)
            End If
            hs(i) = Hmax - Hmin
        Next
        'sort the waves by height from large to small
        For i = 1 To k1
            Hm = hs(i)
            Tm = tt(i)
            n1 = i
            For k2 = i + 1 To k1
                If (hs(k2) > Hm) Then
                    Hm = hs(k2)
                    Tm = tt(k2)
                    n1 = k2
                End If
            Next
            hs(n1) = hs(i)
            hs(i) = Hm
            tt(n1) = tt(i)
            tt(i) = Tm
        Next
        'maximum wave
        Hm = hs(1)
        Tm = tt(1)
        'highest 1/10 waves
        vH1_10 = 0
        vT1_10 = 0
        ' Integer count of the top tenth; with fewer than 10 waves nt is 0, and the averages
        ' become 0/0, which shows as NaN.
        nt = Int(k1 / 10)
        For i = 1 To nt
            vH1_10 = vH1_10 + hs(i)
            vT1_10 = vT1_10 + tt(i)
        Next
        vH1_10 = vH1_10 / nt
        vT1_10 = vT1_10 / nt
        'highest 1/3 waves
        vH1_3 = 0
        vT1_3 = 0
        nt = Int(k1 / 3)
        For i = 1 To nt
            vH1_3 = vH1_3 + hs(i)
            vT1_3 = vT1_3 + tt(i)
        Next
        vH1_3 = vH1_3 / nt
        vT1_3 = vT1_3 / nt
        'mean wave
        Hmean = 0
        Tmean = 0
        For i = 1 To k1
            Hmean = Hmean + hs(i)
            Tmean = Tmean + tt(i)
        Next
        ' With no complete waves k1 is 0 and these means are NaN as well.
        Hmean = Hmean / k1
        Tmean = Tmean / k1
        'show the results
        MaxH.Text = Hm.ToString("f3")
        MaxT.Text = Tm.ToString("f3")
        H1_10.Text = vH1_10.ToString("f3")
        T1_10.Text = vT1_10.ToString("f3")
        MeanH.Text = Hmean.ToString("f3")
        MeanT.Text = Tmean.ToString("f3")
        H1_3.Text = vH1_3.ToString("f3")
        T1_3.Text = vT1_3.ToString("f3")
        Number.Text = k1.ToString()
        MeanW.Text = Wmean.ToString("f3")
    End Sub

    ''' <summary>
    ''' Clears only the current drawing surface; nothing from Button1 or Button2 is kept between
    ''' clicks, and the defaults expect 27 header lines and a window starting at sample 1.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If g1 IsNot Nothing Then
            g1.Clear(SystemColors.Control)
        End If
        FileName.Text = "test.txt"
        MaxT.Text = " "
        Number.Text = " "
        MaxT.Text = " "
        H1_10.Text = " "
        MaxH.Text = " "
        EndP.Text = ""
        SampleTime.Text = ""
        StartP.Text = "1"
        LineH.Text = "27"
        T1_10.Text = ""
        MeanH.Text = ""
        MeanT.Text = " "
        H1_3.Text = " "
        T1_3.Text = " "
        Number.Text = " "
        DataN.Text = ""
        MeanW.Text = ""
    End Sub
End Class
