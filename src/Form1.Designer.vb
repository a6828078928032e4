Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnPlay As System.Windows.Forms.Button
    Friend WithEvents btnPause As System.Windows.Forms.Button
    Friend WithEvents trcBarCurrent As System.Windows.Forms.TrackBar
    Friend WithEvents trcBarEnd As System.Windows.Forms.TrackBar
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnFileLoad As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnHenkan As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnStartTime As System.Windows.Forms.Button
    Friend WithEvents btnEndTime As System.Windows.Forms.Button
    Friend WithEvents btnNextFrame As System.Windows.Forms.Button
    Friend WithEvents btnLastFrame As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents trcBarStart As System.Windows.Forms.TrackBar
    Friend WithEvents Radio4 As System.Windows.Forms.RadioButton
    Friend WithEvents Radio3 As System.Windows.Forms.RadioButton
    Friend WithEvents Radio2 As System.Windows.Forms.RadioButton
    Friend WithEvents Radio1 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents ProgressBar2 As System.Windows.Forms.ProgressBar
    Friend WithEvents btnEnd As System.Windows.Forms.Button
    Friend WithEvents lblVideoName As System.Windows.Forms.Label
    Friend WithEvents lblPictureName As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnPctLastFrame As System.Windows.Forms.Button
    Friend WithEvents btnPctNextFrame As System.Windows.Forms.Button
    Friend WithEvents btnPctEndTime As System.Windows.Forms.Button
    Friend WithEvents btnPicStarTime As System.Windows.Forms.Button
    Friend WithEvents btnPctPlay As System.Windows.Forms.Button
    Friend WithEvents btnPctPause As System.Windows.Forms.Button
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents btnSpeedUp As System.Windows.Forms.Button
    Friend WithEvents btnSpeedDown As System.Windows.Forms.Button
    Friend WithEvents Radio5 As System.Windows.Forms.RadioButton
    Friend WithEvents PanelUpper As System.Windows.Forms.Panel
    Friend WithEvents PanelLower As System.Windows.Forms.Panel
    Friend WithEvents PanelLeft As System.Windows.Forms.Panel
    Friend WithEvents PanelRight As System.Windows.Forms.Panel
    Friend WithEvents GroupBoxT As System.Windows.Forms.GroupBox
    Friend WithEvents lblT As System.Windows.Forms.Label
    Friend WithEvents HScrollBarT As System.Windows.Forms.HScrollBar
    Friend WithEvents btnT As System.Windows.Forms.Button
    Friend WithEvents PictureBoxLogo2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxLogo3 As System.Windows.Forms.PictureBox
    Friend WithEvents btnMax As System.Windows.Forms.Button
    Friend WithEvents RadioBright As System.Windows.Forms.RadioButton
    Friend WithEvents RadioRGB As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Radio6 As System.Windows.Forms.RadioButton
    Friend WithEvents AxWindowsMediaPlayer1 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents lblClickV As System.Windows.Forms.Label
    Friend WithEvents lblClickH As System.Windows.Forms.Label
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnPlay = New System.Windows.Forms.Button
        Me.lblVideoName = New System.Windows.Forms.Label
        Me.btnPause = New System.Windows.Forms.Button
        Me.trcBarStart = New System.Windows.Forms.TrackBar
        Me.trcBarCurrent = New System.Windows.Forms.TrackBar
        Me.trcBarEnd = New System.Windows.Forms.TrackBar
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnFileLoad = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.btnLastFrame = New System.Windows.Forms.Button
        Me.btnNextFrame = New System.Windows.Forms.Button
        Me.btnEndTime = New System.Windows.Forms.Button
        Me.btnStartTime = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Radio6 = New System.Windows.Forms.RadioButton
        Me.Radio5 = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.Radio4 = New System.Windows.Forms.RadioButton
        Me.Radio3 = New System.Windows.Forms.RadioButton
        Me.Radio2 = New System.Windows.Forms.RadioButton
        Me.Radio1 = New System.Windows.Forms.RadioButton
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.btnHenkan = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar
        Me.btnEnd = New System.Windows.Forms.Button
        Me.lblPictureName = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.btnSpeedDown = New System.Windows.Forms.Button
        Me.btnSpeedUp = New System.Windows.Forms.Button
        Me.btnPctLastFrame = New System.Windows.Forms.Button
        Me.btnPctNextFrame = New System.Windows.Forms.Button
        Me.btnPctEndTime = New System.Windows.Forms.Button
        Me.btnPicStarTime = New System.Windows.Forms.Button
        Me.btnPctPlay = New System.Windows.Forms.Button
        Me.btnPctPause = New System.Windows.Forms.Button
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.PanelUpper = New System.Windows.Forms.Panel
        Me.PanelLower = New System.Windows.Forms.Panel
        Me.PanelLeft = New System.Windows.Forms.Panel
        Me.PanelRight = New System.Windows.Forms.Panel
        Me.GroupBoxT = New System.Windows.Forms.GroupBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.RadioRGB = New System.Windows.Forms.RadioButton
        Me.RadioBright = New System.Windows.Forms.RadioButton
        Me.btnT = New System.Windows.Forms.Button
        Me.HScrollBarT = New System.Windows.Forms.HScrollBar
        Me.lblT = New System.Windows.Forms.Label
        Me.PictureBoxLogo2 = New System.Windows.Forms.PictureBox
        Me.PictureBoxLogo3 = New System.Windows.Forms.PictureBox
        Me.btnMax = New System.Windows.Forms.Button
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.AxWindowsMediaPlayer1 = New AxWMPLib.AxWindowsMediaPlayer
        Me.lblClickV = New System.Windows.Forms.Label
        Me.lblClickH = New System.Windows.Forms.Label
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trcBarStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trcBarCurrent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trcBarEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBoxT.SuspendLayout()
        CType(Me.PictureBoxLogo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxLogo3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(10, 60)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(800, 600)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'btnPlay
        '
        Me.btnPlay.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnPlay.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPlay.Image = CType(resources.GetObject("btnPlay.Image"), System.Drawing.Image)
        Me.btnPlay.Location = New System.Drawing.Point(432, 16)
        Me.btnPlay.Name = "btnPlay"
        Me.btnPlay.Size = New System.Drawing.Size(112, 80)
        Me.btnPlay.TabIndex = 1
        Me.btnPlay.Text = "再生"
        Me.btnPlay.UseVisualStyleBackColor = False
        '
        'lblVideoName
        '
        Me.lblVideoName.BackColor = System.Drawing.Color.Transparent
        Me.lblVideoName.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblVideoName.Location = New System.Drawing.Point(16, 4)
        Me.lblVideoName.Name = "lblVideoName"
        Me.lblVideoName.Size = New System.Drawing.Size(880, 48)
        Me.lblVideoName.TabIndex = 3
        Me.lblVideoName.Text = "動画"
        '
        'btnPause
        '
        Me.btnPause.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnPause.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPause.Image = CType(resources.GetObject("btnPause.Image"), System.Drawing.Image)
        Me.btnPause.Location = New System.Drawing.Point(304, 16)
        Me.btnPause.Name = "btnPause"
        Me.btnPause.Size = New System.Drawing.Size(112, 80)
        Me.btnPause.TabIndex = 4
        Me.btnPause.Text = "ポーズ"
        Me.btnPause.UseVisualStyleBackColor = False
        '
        'trcBarStart
        '
        Me.trcBarStart.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.trcBarStart.Cursor = System.Windows.Forms.Cursors.Default
        Me.trcBarStart.Location = New System.Drawing.Point(96, 44)
        Me.trcBarStart.Maximum = 100
        Me.trcBarStart.Name = "trcBarStart"
        Me.trcBarStart.Size = New System.Drawing.Size(608, 90)
        Me.trcBarStart.TabIndex = 5
        Me.trcBarStart.TickFrequency = 10
        '
        'trcBarCurrent
        '
        Me.trcBarCurrent.BackColor = System.Drawing.SystemColors.Control
        Me.trcBarCurrent.Cursor = System.Windows.Forms.Cursors.Hand
        Me.trcBarCurrent.Location = New System.Drawing.Point(96, 108)
        Me.trcBarCurrent.Maximum = 100
        Me.trcBarCurrent.Name = "trcBarCurrent"
        Me.trcBarCurrent.Size = New System.Drawing.Size(608, 90)
        Me.trcBarCurrent.TabIndex = 6
        Me.trcBarCurrent.TickFrequency = 10
        Me.trcBarCurrent.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'trcBarEnd
        '
        Me.trcBarEnd.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.trcBarEnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.trcBarEnd.Location = New System.Drawing.Point(96, 188)
        Me.trcBarEnd.Maximum = 100
        Me.trcBarEnd.Name = "trcBarEnd"
        Me.trcBarEnd.Size = New System.Drawing.Size(608, 90)
        Me.trcBarEnd.TabIndex = 7
        Me.trcBarEnd.TickFrequency = 10
        Me.trcBarEnd.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.trcBarEnd.Value = 100
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2, Me.MenuItem3, Me.MenuItem4})
        Me.MenuItem1.Text = "ファイル"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Text = "動画ファイルの読み込み"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.Text = "-"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 2
        Me.MenuItem4.Text = "終了"
        '
        'PictureBox2
        '
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Location = New System.Drawing.Point(1126, 60)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(800, 600)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 8
        Me.PictureBox2.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.btnFileLoad)
        Me.GroupBox1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(32, 811)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(256, 192)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "１　ファイル"
        '
        'btnFileLoad
        '
        Me.btnFileLoad.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnFileLoad.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFileLoad.Location = New System.Drawing.Point(48, 48)
        Me.btnFileLoad.Name = "btnFileLoad"
        Me.btnFileLoad.Size = New System.Drawing.Size(160, 96)
        Me.btnFileLoad.TabIndex = 10
        Me.btnFileLoad.Text = "ファイル" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "読み込み"
        Me.btnFileLoad.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.trcBarCurrent)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.trcBarStart)
        Me.GroupBox2.Controls.Add(Me.trcBarEnd)
        Me.GroupBox2.Enabled = False
        Me.GroupBox2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(314, 811)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(736, 400)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "２　変換する範囲（時間）"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(32, 195)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 80)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "終了位置"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(32, 108)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 90)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "現在位置"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(32, 44)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 64)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "開始位置"
        '
        'btnLastFrame
        '
        Me.btnLastFrame.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnLastFrame.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnLastFrame.Image = CType(resources.GetObject("btnLastFrame.Image"), System.Drawing.Image)
        Me.btnLastFrame.Location = New System.Drawing.Point(192, 16)
        Me.btnLastFrame.Name = "btnLastFrame"
        Me.btnLastFrame.Size = New System.Drawing.Size(96, 80)
        Me.btnLastFrame.TabIndex = 11
        Me.btnLastFrame.Text = "前へ"
        Me.btnLastFrame.UseVisualStyleBackColor = False
        '
        'btnNextFrame
        '
        Me.btnNextFrame.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnNextFrame.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnNextFrame.Image = CType(resources.GetObject("btnNextFrame.Image"), System.Drawing.Image)
        Me.btnNextFrame.Location = New System.Drawing.Point(560, 16)
        Me.btnNextFrame.Name = "btnNextFrame"
        Me.btnNextFrame.Size = New System.Drawing.Size(96, 80)
        Me.btnNextFrame.TabIndex = 10
        Me.btnNextFrame.Text = "次へ"
        Me.btnNextFrame.UseVisualStyleBackColor = False
        '
        'btnEndTime
        '
        Me.btnEndTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEndTime.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEndTime.Image = CType(resources.GetObject("btnEndTime.Image"), System.Drawing.Image)
        Me.btnEndTime.Location = New System.Drawing.Point(672, 16)
        Me.btnEndTime.Name = "btnEndTime"
        Me.btnEndTime.Size = New System.Drawing.Size(96, 80)
        Me.btnEndTime.TabIndex = 9
        Me.btnEndTime.Text = "終了位置"
        Me.btnEndTime.UseVisualStyleBackColor = False
        '
        'btnStartTime
        '
        Me.btnStartTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnStartTime.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnStartTime.Image = CType(resources.GetObject("btnStartTime.Image"), System.Drawing.Image)
        Me.btnStartTime.Location = New System.Drawing.Point(80, 16)
        Me.btnStartTime.Name = "btnStartTime"
        Me.btnStartTime.Size = New System.Drawing.Size(96, 80)
        Me.btnStartTime.TabIndex = 8
        Me.btnStartTime.Text = "開始位置"
        Me.btnStartTime.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox3.Controls.Add(Me.Radio6)
        Me.GroupBox3.Controls.Add(Me.Radio5)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Radio4)
        Me.GroupBox3.Controls.Add(Me.Radio3)
        Me.GroupBox3.Controls.Add(Me.Radio2)
        Me.GroupBox3.Controls.Add(Me.Radio1)
        Me.GroupBox3.Enabled = False
        Me.GroupBox3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(1078, 811)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(446, 400)
        Me.GroupBox3.TabIndex = 12
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "３　変換のしかた"
        '
        'Radio6
        '
        Me.Radio6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Radio6.Font = New System.Drawing.Font("MS UI Gothic", 10.125!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Radio6.Location = New System.Drawing.Point(24, 124)
        Me.Radio6.Name = "Radio6"
        Me.Radio6.Size = New System.Drawing.Size(416, 38)
        Me.Radio6.TabIndex = 6
        Me.Radio6.Text = "多重露光（透明重ね合わせ）"
        Me.Radio6.UseVisualStyleBackColor = False
        '
        'Radio5
        '
        Me.Radio5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Radio5.Font = New System.Drawing.Font("MS UI Gothic", 10.125!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Radio5.Location = New System.Drawing.Point(24, 253)
        Me.Radio5.Name = "Radio5"
        Me.Radio5.Size = New System.Drawing.Size(416, 38)
        Me.Radio5.TabIndex = 5
        Me.Radio5.Text = "画像を全て並べる"
        Me.Radio5.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 10.125!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(16, 304)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(424, 88)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "動画を静止画に変換します。"
        '
        'Radio4
        '
        Me.Radio4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Radio4.Font = New System.Drawing.Font("MS UI Gothic", 10.125!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Radio4.Location = New System.Drawing.Point(24, 210)
        Me.Radio4.Name = "Radio4"
        Me.Radio4.Size = New System.Drawing.Size(416, 38)
        Me.Radio4.TabIndex = 3
        Me.Radio4.Text = "垂直運動を並べる"
        Me.Radio4.UseVisualStyleBackColor = False
        '
        'Radio3
        '
        Me.Radio3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Radio3.Font = New System.Drawing.Font("MS UI Gothic", 10.125!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Radio3.Location = New System.Drawing.Point(24, 167)
        Me.Radio3.Name = "Radio3"
        Me.Radio3.Size = New System.Drawing.Size(416, 38)
        Me.Radio3.TabIndex = 2
        Me.Radio3.Text = "水平運動を並べる"
        Me.Radio3.UseVisualStyleBackColor = False
        '
        'Radio2
        '
        Me.Radio2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Radio2.Font = New System.Drawing.Font("MS UI Gothic", 10.125!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Radio2.Location = New System.Drawing.Point(24, 81)
        Me.Radio2.Name = "Radio2"
        Me.Radio2.Size = New System.Drawing.Size(416, 38)
        Me.Radio2.TabIndex = 1
        Me.Radio2.Text = "多重露光（動いた所を表示）"
        Me.Radio2.UseVisualStyleBackColor = False
        '
        'Radio1
        '
        Me.Radio1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Radio1.Checked = True
        Me.Radio1.Font = New System.Drawing.Font("MS UI Gothic", 10.125!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Radio1.Location = New System.Drawing.Point(24, 38)
        Me.Radio1.Name = "Radio1"
        Me.Radio1.Size = New System.Drawing.Size(416, 38)
        Me.Radio1.TabIndex = 0
        Me.Radio1.TabStop = True
        Me.Radio1.Text = "各時間毎の静止画像"
        Me.Radio1.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox4.Controls.Add(Me.btnHenkan)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.Panel1)
        Me.GroupBox4.Enabled = False
        Me.GroupBox4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(1548, 811)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(432, 400)
        Me.GroupBox4.TabIndex = 13
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "４　画像の変換"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(18, 204)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(368, 48)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "静止画の総数　？枚"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown1.Location = New System.Drawing.Point(20, 86)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {40000, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(124, 55)
        Me.NumericUpDown1.TabIndex = 4
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btnHenkan
        '
        Me.btnHenkan.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnHenkan.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnHenkan.Location = New System.Drawing.Point(32, 262)
        Me.btnHenkan.Name = "btnHenkan"
        Me.btnHenkan.Size = New System.Drawing.Size(352, 96)
        Me.btnHenkan.TabIndex = 3
        Me.btnHenkan.Text = "画像変換 開始"
        Me.btnHenkan.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(174, 125)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(240, 48)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "秒ごとに画像を変換"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(64, 153)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 32)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "30"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(384, 32)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "？秒間の動画から"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlText
        Me.Panel1.Location = New System.Drawing.Point(16, 141)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(128, 4)
        Me.Panel1.TabIndex = 15
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(18, 707)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(880, 64)
        Me.ProgressBar1.TabIndex = 14
        Me.ProgressBar1.Visible = False
        '
        'Timer1
        '
        '
        'PictureBox3
        '
        Me.PictureBox3.Location = New System.Drawing.Point(912, 673)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(192, 112)
        Me.PictureBox3.TabIndex = 15
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox4.Location = New System.Drawing.Point(5, 60)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(800, 600)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 16
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Visible = False
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Location = New System.Drawing.Point(1137, 707)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(880, 64)
        Me.ProgressBar2.TabIndex = 17
        Me.ProgressBar2.Visible = False
        '
        'btnEnd
        '
        Me.btnEnd.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnEnd.Font = New System.Drawing.Font("MS UI Gothic", 10.125!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEnd.Location = New System.Drawing.Point(80, 1069)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(144, 80)
        Me.btnEnd.TabIndex = 18
        Me.btnEnd.Text = "プログラム" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "終了"
        Me.btnEnd.UseVisualStyleBackColor = False
        '
        'lblPictureName
        '
        Me.lblPictureName.BackColor = System.Drawing.Color.Transparent
        Me.lblPictureName.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPictureName.Location = New System.Drawing.Point(1126, 4)
        Me.lblPictureName.Name = "lblPictureName"
        Me.lblPictureName.Size = New System.Drawing.Size(880, 48)
        Me.lblPictureName.TabIndex = 19
        Me.lblPictureName.Text = "静止画"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnLastFrame)
        Me.Panel2.Controls.Add(Me.btnNextFrame)
        Me.Panel2.Controls.Add(Me.btnEndTime)
        Me.Panel2.Controls.Add(Me.btnStartTime)
        Me.Panel2.Controls.Add(Me.btnPlay)
        Me.Panel2.Controls.Add(Me.btnPause)
        Me.Panel2.Enabled = False
        Me.Panel2.Location = New System.Drawing.Point(32, 691)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(864, 112)
        Me.Panel2.TabIndex = 20
        Me.Panel2.Visible = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.btnSpeedDown)
        Me.Panel3.Controls.Add(Me.btnSpeedUp)
        Me.Panel3.Controls.Add(Me.btnPctLastFrame)
        Me.Panel3.Controls.Add(Me.btnPctNextFrame)
        Me.Panel3.Controls.Add(Me.btnPctEndTime)
        Me.Panel3.Controls.Add(Me.btnPicStarTime)
        Me.Panel3.Controls.Add(Me.btnPctPlay)
        Me.Panel3.Controls.Add(Me.btnPctPause)
        Me.Panel3.Enabled = False
        Me.Panel3.Location = New System.Drawing.Point(1072, 691)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(934, 112)
        Me.Panel3.TabIndex = 21
        Me.Panel3.Visible = False
        '
        'btnSpeedDown
        '
        Me.btnSpeedDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSpeedDown.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSpeedDown.Location = New System.Drawing.Point(720, 64)
        Me.btnSpeedDown.Name = "btnSpeedDown"
        Me.btnSpeedDown.Size = New System.Drawing.Size(188, 40)
        Me.btnSpeedDown.TabIndex = 19
        Me.btnSpeedDown.Text = "表示を遅くする"
        Me.btnSpeedDown.UseVisualStyleBackColor = False
        '
        'btnSpeedUp
        '
        Me.btnSpeedUp.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSpeedUp.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSpeedUp.Location = New System.Drawing.Point(720, 16)
        Me.btnSpeedUp.Name = "btnSpeedUp"
        Me.btnSpeedUp.Size = New System.Drawing.Size(188, 40)
        Me.btnSpeedUp.TabIndex = 18
        Me.btnSpeedUp.Text = "表示を速くする"
        Me.btnSpeedUp.UseVisualStyleBackColor = False
        '
        'btnPctLastFrame
        '
        Me.btnPctLastFrame.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnPctLastFrame.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPctLastFrame.Image = CType(resources.GetObject("btnPctLastFrame.Image"), System.Drawing.Image)
        Me.btnPctLastFrame.Location = New System.Drawing.Point(128, 16)
        Me.btnPctLastFrame.Name = "btnPctLastFrame"
        Me.btnPctLastFrame.Size = New System.Drawing.Size(96, 80)
        Me.btnPctLastFrame.TabIndex = 17
        Me.btnPctLastFrame.Text = "前へ"
        Me.btnPctLastFrame.UseVisualStyleBackColor = False
        '
        'btnPctNextFrame
        '
        Me.btnPctNextFrame.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnPctNextFrame.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPctNextFrame.Image = CType(resources.GetObject("btnPctNextFrame.Image"), System.Drawing.Image)
        Me.btnPctNextFrame.Location = New System.Drawing.Point(496, 16)
        Me.btnPctNextFrame.Name = "btnPctNextFrame"
        Me.btnPctNextFrame.Size = New System.Drawing.Size(96, 80)
        Me.btnPctNextFrame.TabIndex = 16
        Me.btnPctNextFrame.Text = "次へ"
        Me.btnPctNextFrame.UseVisualStyleBackColor = False
        '
        'btnPctEndTime
        '
        Me.btnPctEndTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnPctEndTime.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPctEndTime.Image = CType(resources.GetObject("btnPctEndTime.Image"), System.Drawing.Image)
        Me.btnPctEndTime.Location = New System.Drawing.Point(608, 16)
        Me.btnPctEndTime.Name = "btnPctEndTime"
        Me.btnPctEndTime.Size = New System.Drawing.Size(96, 80)
        Me.btnPctEndTime.TabIndex = 15
        Me.btnPctEndTime.Text = "終了位置"
        Me.btnPctEndTime.UseVisualStyleBackColor = False
        '
        'btnPicStarTime
        '
        Me.btnPicStarTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnPicStarTime.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPicStarTime.Image = CType(resources.GetObject("btnPicStarTime.Image"), System.Drawing.Image)
        Me.btnPicStarTime.Location = New System.Drawing.Point(16, 16)
        Me.btnPicStarTime.Name = "btnPicStarTime"
        Me.btnPicStarTime.Size = New System.Drawing.Size(96, 80)
        Me.btnPicStarTime.TabIndex = 14
        Me.btnPicStarTime.Text = "開始位置"
        Me.btnPicStarTime.UseVisualStyleBackColor = False
        '
        'btnPctPlay
        '
        Me.btnPctPlay.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnPctPlay.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPctPlay.Image = CType(resources.GetObject("btnPctPlay.Image"), System.Drawing.Image)
        Me.btnPctPlay.Location = New System.Drawing.Point(368, 16)
        Me.btnPctPlay.Name = "btnPctPlay"
        Me.btnPctPlay.Size = New System.Drawing.Size(112, 80)
        Me.btnPctPlay.TabIndex = 12
        Me.btnPctPlay.Text = "再生"
        Me.btnPctPlay.UseVisualStyleBackColor = False
        '
        'btnPctPause
        '
        Me.btnPctPause.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnPctPause.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPctPause.Image = CType(resources.GetObject("btnPctPause.Image"), System.Drawing.Image)
        Me.btnPctPause.Location = New System.Drawing.Point(240, 16)
        Me.btnPctPause.Name = "btnPctPause"
        Me.btnPctPause.Size = New System.Drawing.Size(112, 80)
        Me.btnPctPause.TabIndex = 13
        Me.btnPctPause.Text = "ポーズ"
        Me.btnPctPause.UseVisualStyleBackColor = False
        '
        'Timer2
        '
        '
        'PanelUpper
        '
        Me.PanelUpper.BackColor = System.Drawing.Color.Magenta
        Me.PanelUpper.Location = New System.Drawing.Point(9, 80)
        Me.PanelUpper.Name = "PanelUpper"
        Me.PanelUpper.Size = New System.Drawing.Size(880, 6)
        Me.PanelUpper.TabIndex = 22
        Me.PanelUpper.Visible = False
        '
        'PanelLower
        '
        Me.PanelLower.BackColor = System.Drawing.Color.Magenta
        Me.PanelLower.Location = New System.Drawing.Point(9, 160)
        Me.PanelLower.Name = "PanelLower"
        Me.PanelLower.Size = New System.Drawing.Size(880, 6)
        Me.PanelLower.TabIndex = 23
        Me.PanelLower.Visible = False
        '
        'PanelLeft
        '
        Me.PanelLeft.BackColor = System.Drawing.Color.Magenta
        Me.PanelLeft.Location = New System.Drawing.Point(9, 80)
        Me.PanelLeft.Name = "PanelLeft"
        Me.PanelLeft.Size = New System.Drawing.Size(6, 80)
        Me.PanelLeft.TabIndex = 24
        Me.PanelLeft.Visible = False
        '
        'PanelRight
        '
        Me.PanelRight.BackColor = System.Drawing.Color.Magenta
        Me.PanelRight.Location = New System.Drawing.Point(883, 80)
        Me.PanelRight.Name = "PanelRight"
        Me.PanelRight.Size = New System.Drawing.Size(6, 80)
        Me.PanelRight.TabIndex = 25
        Me.PanelRight.Visible = False
        '
        'GroupBoxT
        '
        Me.GroupBoxT.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBoxT.Controls.Add(Me.CheckBox2)
        Me.GroupBoxT.Controls.Add(Me.CheckBox1)
        Me.GroupBoxT.Controls.Add(Me.RadioRGB)
        Me.GroupBoxT.Controls.Add(Me.RadioBright)
        Me.GroupBoxT.Controls.Add(Me.btnT)
        Me.GroupBoxT.Controls.Add(Me.HScrollBarT)
        Me.GroupBoxT.Controls.Add(Me.lblT)
        Me.GroupBoxT.Font = New System.Drawing.Font("MS UI Gothic", 10.125!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBoxT.Location = New System.Drawing.Point(314, 1099)
        Me.GroupBoxT.Name = "GroupBoxT"
        Me.GroupBoxT.Size = New System.Drawing.Size(736, 112)
        Me.GroupBoxT.TabIndex = 26
        Me.GroupBoxT.TabStop = False
        Me.GroupBoxT.Text = "重ね合わせの規準"
        Me.GroupBoxT.Visible = False
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(416, 64)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(304, 32)
        Me.CheckBox2.TabIndex = 6
        Me.CheckBox2.Text = "画像を後ろに重ねる"
        '
        'CheckBox1
        '
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(416, 16)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(288, 32)
        Me.CheckBox1.TabIndex = 5
        Me.CheckBox1.Text = "画像を前に重ねる"
        '
        'RadioRGB
        '
        Me.RadioRGB.Location = New System.Drawing.Point(816, 16)
        Me.RadioRGB.Name = "RadioRGB"
        Me.RadioRGB.Size = New System.Drawing.Size(240, 32)
        Me.RadioRGB.TabIndex = 4
        Me.RadioRGB.Text = "色を規準にする"
        '
        'RadioBright
        '
        Me.RadioBright.Checked = True
        Me.RadioBright.Location = New System.Drawing.Point(816, 64)
        Me.RadioBright.Name = "RadioBright"
        Me.RadioBright.Size = New System.Drawing.Size(240, 32)
        Me.RadioBright.TabIndex = 3
        Me.RadioBright.TabStop = True
        Me.RadioBright.Text = "明るさを規準にする"
        '
        'btnT
        '
        Me.btnT.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnT.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnT.Location = New System.Drawing.Point(288, 32)
        Me.btnT.Name = "btnT"
        Me.btnT.Size = New System.Drawing.Size(102, 64)
        Me.btnT.TabIndex = 2
        Me.btnT.Text = "初期値にもどす"
        Me.btnT.UseVisualStyleBackColor = False
        '
        'HScrollBarT
        '
        Me.HScrollBarT.Location = New System.Drawing.Point(16, 64)
        Me.HScrollBarT.Maximum = 200
        Me.HScrollBarT.Name = "HScrollBarT"
        Me.HScrollBarT.Size = New System.Drawing.Size(256, 32)
        Me.HScrollBarT.TabIndex = 1
        '
        'lblT
        '
        Me.lblT.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblT.Location = New System.Drawing.Point(16, 32)
        Me.lblT.Name = "lblT"
        Me.lblT.Size = New System.Drawing.Size(256, 32)
        Me.lblT.TabIndex = 0
        Me.lblT.Text = "完全　 　  　　　だいたい"
        '
        'PictureBoxLogo2
        '
        Me.PictureBoxLogo2.Image = CType(resources.GetObject("PictureBoxLogo2.Image"), System.Drawing.Image)
        Me.PictureBoxLogo2.Location = New System.Drawing.Point(16, 1017)
        Me.PictureBoxLogo2.Name = "PictureBoxLogo2"
        Me.PictureBoxLogo2.Size = New System.Drawing.Size(272, 48)
        Me.PictureBoxLogo2.TabIndex = 27
        Me.PictureBoxLogo2.TabStop = False
        Me.PictureBoxLogo2.Visible = False
        '
        'PictureBoxLogo3
        '
        Me.PictureBoxLogo3.Image = CType(resources.GetObject("PictureBoxLogo3.Image"), System.Drawing.Image)
        Me.PictureBoxLogo3.Location = New System.Drawing.Point(16, 1165)
        Me.PictureBoxLogo3.Name = "PictureBoxLogo3"
        Me.PictureBoxLogo3.Size = New System.Drawing.Size(272, 48)
        Me.PictureBoxLogo3.TabIndex = 28
        Me.PictureBoxLogo3.TabStop = False
        Me.PictureBoxLogo3.Visible = False
        '
        'btnMax
        '
        Me.btnMax.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnMax.Font = New System.Drawing.Font("MS UI Gothic", 10.125!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMax.Location = New System.Drawing.Point(931, 709)
        Me.btnMax.Name = "btnMax"
        Me.btnMax.Size = New System.Drawing.Size(135, 80)
        Me.btnMax.TabIndex = 20
        Me.btnMax.Text = "拡大表示"
        Me.btnMax.UseVisualStyleBackColor = False
        Me.btnMax.Visible = False
        '
        'Timer3
        '
        '
        'AxWindowsMediaPlayer1
        '
        Me.AxWindowsMediaPlayer1.AllowDrop = True
        Me.AxWindowsMediaPlayer1.Enabled = True
        Me.AxWindowsMediaPlayer1.Location = New System.Drawing.Point(5, 60)
        Me.AxWindowsMediaPlayer1.Name = "AxWindowsMediaPlayer1"
        Me.AxWindowsMediaPlayer1.OcxState = CType(resources.GetObject("AxWindowsMediaPlayer1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxWindowsMediaPlayer1.Size = New System.Drawing.Size(800, 600)
        Me.AxWindowsMediaPlayer1.TabIndex = 29
        '
        'lblClickV
        '
        Me.lblClickV.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblClickV.Font = New System.Drawing.Font("MS UI Gothic", 10.125!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblClickV.Location = New System.Drawing.Point(981, 79)
        Me.lblClickV.Name = "lblClickV"
        Me.lblClickV.Size = New System.Drawing.Size(52, 556)
        Me.lblClickV.TabIndex = 30
        Me.lblClickV.Text = "こ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "こ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "を" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ク" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "リ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ッ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ク" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "し" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "て" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "切" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "り" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "取" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "る" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "場" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "所" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "を" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "決" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "め" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "る"
        Me.lblClickV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblClickH
        '
        Me.lblClickH.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblClickH.Font = New System.Drawing.Font("MS UI Gothic", 10.125!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblClickH.Location = New System.Drawing.Point(46, 660)
        Me.lblClickH.Name = "lblClickH"
        Me.lblClickH.Size = New System.Drawing.Size(754, 37)
        Me.lblClickH.TabIndex = 31
        Me.lblClickH.Text = "ここをクリックして切り取る場所を決める"
        Me.lblClickH.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Form1
        '
        Me.AllowDrop = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(10, 22)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(2091, 1263)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.lblClickH)
        Me.Controls.Add(Me.lblClickV)
        Me.Controls.Add(Me.PanelRight)
        Me.Controls.Add(Me.PanelLeft)
        Me.Controls.Add(Me.PanelLower)
        Me.Controls.Add(Me.PanelUpper)
        Me.Controls.Add(Me.AxWindowsMediaPlayer1)
        Me.Controls.Add(Me.btnMax)
        Me.Controls.Add(Me.PictureBoxLogo3)
        Me.Controls.Add(Me.PictureBoxLogo2)
        Me.Controls.Add(Me.GroupBoxT)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lblPictureName)
        Me.Controls.Add(Me.btnEnd)
        Me.Controls.Add(Me.ProgressBar2)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblVideoName)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "Form1"
        Me.Text = "多重露光 ver3（動画→静止画　変換＋重ね合わせ）"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trcBarStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trcBarCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trcBarEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.GroupBoxT.ResumeLayout(False)
        CType(Me.PictureBoxLogo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxLogo3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
