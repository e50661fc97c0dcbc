<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Label1 = New Label()
        Label2 = New Label()
        Label3 = New Label()
        FileName = New TextBox()
        Label4 = New Label()
        LineH = New TextBox()
        Button1 = New Button()
        Label5 = New Label()
        DataN = New TextBox()
        PictureBox1 = New PictureBox()
        Label6 = New Label()
        Label7 = New Label()
        Label8 = New Label()
        StartP = New TextBox()
        EndP = New TextBox()
        Label9 = New Label()
        Label10 = New Label()
        SampleTime = New TextBox()
        Button2 = New Button()
        Button3 = New Button()
        Label11 = New Label()
        Label12 = New Label()
        MaxH = New TextBox()
        MaxT = New TextBox()
        Label13 = New Label()
        T1_10 = New TextBox()
        Label14 = New Label()
        H1_10 = New TextBox()
        Label15 = New Label()
        MeanT = New TextBox()
        Label16 = New Label()
        MeanH = New TextBox()
        Label17 = New Label()
        T1_3 = New TextBox()
        Label18 = New Label()
        H1_3 = New TextBox()
        Label19 = New Label()
        Label20 = New Label()
        Number = New TextBox()
        Label21 = New Label()
        MeanW = New TextBox()
        CType(PictureBox1, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Font = New Font("Microsoft JhengHei UI", 9F, FontStyle.Bold)
        Label1.Location = New Point(357, 16)
        Label1.Name = "Label1"
        Label1.Size = New Size(283, 15)
        Label1.TabIndex = 0
        Label1.Text = "波群代表波計算    王小明  2022/06/26  2026/01/03"
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.ForeColor = SystemColors.Desktop
        Label2.Location = New Point(14, 53)
        Label2.Name = "Label2"
        Label2.Size = New Size(116, 15)
        Label2.TabIndex = 1
        Label2.Text = "1  輸入繪製時序條件"
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.Location = New Point(195, 53)
        Label3.Name = "Label3"
        Label3.Size = New Size(46, 15)
        Label3.TabIndex = 2
        Label3.Text = "檔名 ："
        ' 
        ' FileName
        ' 
        FileName.BackColor = SystemColors.Info
        FileName.Location = New Point(263, 53)
        FileName.Name = "FileName"
        FileName.Size = New Size(203, 23)
        FileName.TabIndex = 3
        FileName.Text = "test.txt"
        ' 
        ' Label4
        ' 
        Label4.AutoSize = True
        Label4.Location = New Point(486, 55)
        Label4.Name = "Label4"
        Label4.Size = New Size(64, 15)
        Label4.TabIndex = 4
        Label4.Text = "檔頭行數="
        ' 
        ' LineH
        ' 
        LineH.BackColor = SystemColors.Info
        LineH.Location = New Point(582, 56)
        LineH.Name = "LineH"
        LineH.Size = New Size(77, 23)
        LineH.TabIndex = 5
        LineH.Text = "27"
        ' 
        ' Button1
        ' 
        Button1.BackColor = SystemColors.MenuHighlight
        Button1.Font = New Font("Microsoft JhengHei UI", 11F, FontStyle.Bold)
        Button1.Location = New Point(692, 55)
        Button1.Name = "Button1"
        Button1.Size = New Size(112, 34)
        Button1.TabIndex = 6
        Button1.Text = "繪製時序"
        Button1.UseVisualStyleBackColor = False
        ' 
        ' Label5
        ' 
        Label5.AutoSize = True
        Label5.Location = New Point(820, 53)
        Label5.Name = "Label5"
        Label5.Size = New Size(64, 15)
        Label5.TabIndex = 7
        Label5.Text = "數據個數="
        ' 
        ' DataN
        ' 
        DataN.Location = New Point(921, 50)
        DataN.Name = "DataN"
        DataN.Size = New Size(100, 23)
        DataN.TabIndex = 8
        ' 
        ' PictureBox1
        ' 
        PictureBox1.Location = New Point(21, 115)
        PictureBox1.Name = "PictureBox1"
        PictureBox1.Size = New Size(1000, 140)
        PictureBox1.TabIndex = 9
        PictureBox1.TabStop = False
        ' 
        ' Label6
        ' 
        Label6.AutoSize = True
        Label6.Location = New Point(820, 76)
        Label6.Name = "Label6"
        Label6.Size = New Size(63, 15)
        Label6.TabIndex = 10
        Label6.Text = "<20000筆"
        ' 
        ' Label7
        ' 
        Label7.AutoSize = True
        Label7.ForeColor = SystemColors.Desktop
        Label7.Location = New Point(12, 280)
        Label7.Name = "Label7"
        Label7.Size = New Size(92, 15)
        Label7.TabIndex = 11
        Label7.Text = "2  輸入分析條件"
        ' 
        ' Label8
        ' 
        Label8.AutoSize = True
        Label8.Location = New Point(174, 279)
        Label8.Name = "Label8"
        Label8.Size = New Size(52, 15)
        Label8.TabIndex = 12
        Label8.Text = "起始點="
        ' 
        ' StartP
        ' 
        StartP.BackColor = SystemColors.Info
        StartP.Location = New Point(254, 280)
        StartP.Name = "StartP"
        StartP.Size = New Size(72, 23)
        StartP.TabIndex = 13
        ' 
        ' EndP
        ' 
        EndP.BackColor = SystemColors.Info
        EndP.Location = New Point(434, 276)
        EndP.Name = "EndP"
        EndP.Size = New Size(83, 23)
        EndP.TabIndex = 14
        ' 
        ' Label9
        ' 
        Label9.AutoSize = True
        Label9.Location = New Point(351, 281)
        Label9.Name = "Label9"
        Label9.Size = New Size(52, 15)
        Label9.TabIndex = 15
        Label9.Text = "終止點="
        ' 
        ' Label10
        ' 
        Label10.AutoSize = True
        Label10.Location = New Point(540, 278)
        Label10.Name = "Label10"
        Label10.Size = New Size(84, 15)
        Label10.TabIndex = 16
        Label10.Text = "採樣時間(秒)="
        ' 
        ' SampleTime
        ' 
        SampleTime.BackColor = SystemColors.Info
        SampleTime.Location = New Point(667, 277)
        SampleTime.Name = "SampleTime"
        SampleTime.Size = New Size(61, 23)
        SampleTime.TabIndex = 17
        SampleTime.Tag = ""
        ' 
        ' Button2
        ' 
        Button2.BackColor = SystemColors.MenuHighlight
        Button2.Font = New Font("Microsoft JhengHei UI", 11F, FontStyle.Bold)
        Button2.Location = New Point(753, 278)
        Button2.Name = "Button2"
        Button2.Size = New Size(112, 34)
        Button2.TabIndex = 18
        Button2.Text = "分析計算"
        Button2.UseVisualStyleBackColor = False
        ' 
        ' Button3
        ' 
        Button3.BackColor = SystemColors.ActiveCaption
        Button3.Location = New Point(909, 278)
        Button3.Name = "Button3"
        Button3.Size = New Size(112, 34)
        Button3.TabIndex = 19
        Button3.Text = "重新輸入"
        Button3.UseVisualStyleBackColor = False
        ' 
        ' Label11
        ' 
        Label11.AutoSize = True
        Label11.Location = New Point(493, 320)
        Label11.Name = "Label11"
        Label11.Size = New Size(55, 15)
        Label11.TabIndex = 20
        Label11.Text = "分析結果"
        ' 
        ' Label12
        ' 
        Label12.AutoSize = True
        Label12.Location = New Point(117, 354)
        Label12.Name = "Label12"
        Label12.Size = New Size(49, 15)
        Label12.TabIndex = 21
        Label12.Text = "Hmax="
        ' 
        ' MaxH
        ' 
        MaxH.Location = New Point(195, 355)
        MaxH.Name = "MaxH"
        MaxH.Size = New Size(59, 23)
        MaxH.TabIndex = 22
        ' 
        ' MaxT
        ' 
        MaxT.Location = New Point(195, 402)
        MaxT.Name = "MaxT"
        MaxT.Size = New Size(59, 23)
        MaxT.TabIndex = 24
        ' 
        ' Label13
        ' 
        Label13.AutoSize = True
        Label13.Location = New Point(117, 401)
        Label13.Name = "Label13"
        Label13.Size = New Size(47, 15)
        Label13.TabIndex = 23
        Label13.Text = "Tmax="
        ' 
        ' T1_10
        ' 
        T1_10.Location = New Point(354, 402)
        T1_10.Name = "T1_10"
        T1_10.Size = New Size(59, 23)
        T1_10.TabIndex = 28
        ' 
        ' Label14
        ' 
        Label14.AutoSize = True
        Label14.Location = New Point(276, 401)
        Label14.Name = "Label14"
        Label14.Size = New Size(49, 15)
        Label14.TabIndex = 27
        Label14.Text = "T1/10="
        ' 
        ' H1_10
        ' 
        H1_10.Location = New Point(354, 355)
        H1_10.Name = "H1_10"
        H1_10.Size = New Size(59, 23)
        H1_10.TabIndex = 26
        ' 
        ' Label15
        ' 
        Label15.AutoSize = True
        Label15.Location = New Point(276, 354)
        Label15.Name = "Label15"
        Label15.Size = New Size(51, 15)
        Label15.TabIndex = 25
        Label15.Text = "H1/10="
        ' 
        ' MeanT
        ' 
        MeanT.Location = New Point(675, 406)
        MeanT.Name = "MeanT"
        MeanT.Size = New Size(59, 23)
        MeanT.TabIndex = 36
        ' 
        ' Label16
        ' 
        Label16.AutoSize = True
        Label16.Location = New Point(597, 405)
        Label16.Name = "Label16"
        Label16.Size = New Size(56, 15)
        Label16.TabIndex = 35
        Label16.Text = "Tmean="
        ' 
        ' MeanH
        ' 
        MeanH.Location = New Point(675, 359)
        MeanH.Name = "MeanH"
        MeanH.Size = New Size(59, 23)
        MeanH.TabIndex = 34
        ' 
        ' Label17
        ' 
        Label17.AutoSize = True
        Label17.Location = New Point(597, 358)
        Label17.Name = "Label17"
        Label17.Size = New Size(58, 15)
        Label17.TabIndex = 33
        Label17.Text = "Hmean="
        ' 
        ' T1_3
        ' 
        T1_3.Location = New Point(516, 406)
        T1_3.Name = "T1_3"
        T1_3.Size = New Size(59, 23)
        T1_3.TabIndex = 32
        ' 
        ' Label18
        ' 
        Label18.AutoSize = True
        Label18.Location = New Point(438, 405)
        Label18.Name = "Label18"
        Label18.Size = New Size(42, 15)
        Label18.TabIndex = 31
        Label18.Text = "T1/3="
        ' 
        ' H1_3
        ' 
        H1_3.Location = New Point(516, 359)
        H1_3.Name = "H1_3"
        H1_3.Size = New Size(59, 23)
        H1_3.TabIndex = 30
        ' 
        ' Label19
        ' 
        Label19.AutoSize = True
        Label19.Location = New Point(438, 358)
        Label19.Name = "Label19"
        Label19.Size = New Size(44, 15)
        Label19.TabIndex = 29
        Label19.Text = "H1/3="
        ' 
        ' Label20
        ' 
        Label20.AutoSize = True
        Label20.Location = New Point(764, 358)
        Label20.Name = "Label20"
        Label20.Size = New Size(76, 15)
        Label20.TabIndex = 37
        Label20.Text = "分析波個數="
        ' 
        ' Number
        ' 
        Number.Location = New Point(888, 355)
        Number.Name = "Number"
        Number.Size = New Size(89, 23)
        Number.TabIndex = 38
        ' 
        ' Label21
        ' 
        Label21.AutoSize = True
        Label21.Location = New Point(782, 401)
        Label21.Name = "Label21"
        Label21.Size = New Size(64, 15)
        Label21.TabIndex = 39
        Label21.Text = "平均水位="
        ' 
        ' MeanW
        ' 
        MeanW.Location = New Point(888, 401)
        MeanW.Name = "MeanW"
        MeanW.Size = New Size(89, 23)
        MeanW.TabIndex = 40
        ' 
        ' Form1
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(1072, 476)
        Controls.Add(MeanW)
        Controls.Add(Label21)
        Controls.Add(Number)
        Controls.Add(Label20)
        Controls.Add(MeanT)
        Controls.Add(Label16)
        Controls.Add(MeanH)
        Controls.Add(Label17)
        Controls.Add(T1_3)
        Controls.Add(Label18)
        Controls.Add(H1_3)
        Controls.Add(Label19)
        Controls.Add(T1_10)
        Controls.Add(Label14)
        Controls.Add(H1_10)
        Controls.Add(Label15)
        Controls.Add(MaxT)
        Controls.Add(Label13)
        Controls.Add(MaxH)
        Controls.Add(Label12)
        Controls.Add(Label11)
        Controls.Add(Button3)
        Controls.Add(Button2)
        Controls.Add(SampleTime)
        Controls.Add(Label10)
        Controls.Add(Label9)
        Controls.Add(EndP)
        Controls.Add(StartP)
        Controls.Add(Label8)
        Controls.Add(Label7)
        Controls.Add(Label6)
        Controls.Add(PictureBox1)
        Controls.Add(DataN)
        Controls.Add(Label5)
        Controls.Add(Button1)
        Controls.Add(LineH)
        Controls.Add(Label4)
        Controls.Add(FileName)
        Controls.Add(Label3)
        Controls.Add(Label2)
        Controls.Add(Label1)
        Font = New Font("Microsoft JhengHei UI", 9F, FontStyle.Bold)
        Name = "Form1"
        Text = "Form1"
        CType(PictureBox1, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents FileName As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents LineH As TextBox
    Friend WithEvents Button1 As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents DataN As TextBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents StartP As TextBox
    Friend WithEvents EndP As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents SampleTime As TextBox
    Friend WithEvents Button2 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents MaxH As TextBox
    Friend WithEvents MaxT As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents T1_10 As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents H1_10 As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents MeanT As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents MeanH As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents T1_3 As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents H1_3 As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Number As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents MeanW As TextBox

End Class
