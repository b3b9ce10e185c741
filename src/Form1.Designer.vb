Partial Class Form1
    Inherits System.Windows.Forms.Form

    '覆寫Dispose以清除元件清單。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form設計工具所需
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents MyXPButton1 As MyXPButton.MyXPButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents MyXPButton3 As MyXPButton.MyXPButton
    Friend WithEvents MyXPButton4 As MyXPButton.MyXPButton
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents ScaleBar As System.Windows.Forms.TrackBar
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents imgInfo As System.Windows.Forms.Label
    Friend WithEvents Dial1 As NineRays.Win.Widgets.Dial
    Friend WithEvents BarY1 As System.Windows.Forms.TrackBar
    Friend WithEvents BarY As NineRays.Win.Widgets.AdvancedSlider
    Friend WithEvents BarX1 As System.Windows.Forms.TrackBar
    Friend WithEvents BarX As NineRays.Win.Widgets.AdvancedSlider
    Friend WithEvents Dial2 As NineRays.Win.Widgets.Dial
    Friend WithEvents showColor As System.Windows.Forms.Label
    Friend WithEvents MyXPButton7 As MyXPButton.MyXPButton
    Friend WithEvents alpha As System.Windows.Forms.TrackBar
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents infoX As System.Windows.Forms.TextBox
    Friend WithEvents infoY As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents labcolor0 As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents labcolor1 As System.Windows.Forms.Button
    Friend WithEvents labcolor2 As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Rad1 As System.Windows.Forms.RadioButton
    Friend WithEvents Rad2 As System.Windows.Forms.RadioButton
    Friend WithEvents alpha2 As System.Windows.Forms.TrackBar
    Friend WithEvents MyXPButton2 As MyXPButton.MyXPButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Box2Visible As System.Windows.Forms.CheckBox
    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.MyXPButton1 = New MyXPButton.MyXPButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.MyXPButton3 = New MyXPButton.MyXPButton
        Me.BarX1 = New System.Windows.Forms.TrackBar
        Me.BarY1 = New System.Windows.Forms.TrackBar
        Me.MyXPButton4 = New MyXPButton.MyXPButton
        Me.Dial2 = New NineRays.Win.Widgets.Dial
        Me.showColor = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.alpha = New System.Windows.Forms.TrackBar
        Me.Label9 = New System.Windows.Forms.Label
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.ScaleBar = New System.Windows.Forms.TrackBar
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.imgInfo = New System.Windows.Forms.Label
        Me.Dial1 = New NineRays.Win.Widgets.Dial
        Me.BarY = New NineRays.Win.Widgets.AdvancedSlider
        Me.BarX = New NineRays.Win.Widgets.AdvancedSlider
        Me.MyXPButton7 = New MyXPButton.MyXPButton
        Me.infoX = New System.Windows.Forms.TextBox
        Me.infoY = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Rad2 = New System.Windows.Forms.RadioButton
        Me.Rad1 = New System.Windows.Forms.RadioButton
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.labcolor1 = New System.Windows.Forms.Button
        Me.labcolor2 = New System.Windows.Forms.Button
        Me.alpha2 = New System.Windows.Forms.TrackBar
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.labcolor0 = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.MyXPButton2 = New MyXPButton.MyXPButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Box2Visible = New System.Windows.Forms.CheckBox
        Me.GroupBox1.SuspendLayout()
        CType(Me.BarX1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarY1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.alpha, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ScaleBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.alpha2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Location = New System.Drawing.Point(16, 24)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(366, 368)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "影像檔 (*.BMP;*.JPG;*.JPEG;*.GIF;*.PNG)|*.BMP;*.JPG;*.JPEG;*.GIF;*.PNG"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "影像檔 (*.BMP;*.JPG;*.JPEG;*.GIF;*.PNG)|*.BMP;*.JPG;*.JPEG;*.GIF;*.PNG"
        '
        'MyXPButton1
        '
        Me.MyXPButton1.AdjustImageLocation = New System.Drawing.Point(0, 0)
        Me.MyXPButton1.BtnShape = MyXPButton.emunType.BtnShape.Normal
        Me.MyXPButton1.BtnStyle = MyXPButton.emunType.XPStyle.Default
        Me.MyXPButton1.Location = New System.Drawing.Point(56, 40)
        Me.MyXPButton1.Name = "MyXPButton1"
        Me.MyXPButton1.TabIndex = 1
        Me.MyXPButton1.Text = "開啟圖片"
        Me.MyXPButton1.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.PictureBox2)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(48, 96)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(398, 400)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(16, 24)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(366, 368)
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Location = New System.Drawing.Point(472, 64)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(280, 32)
        Me.TextBox1.TabIndex = 4
        Me.TextBox1.Text = "我的圖片"
        Me.ToolTip1.SetToolTip(Me.TextBox1, "輸入簽章文字內容")
        '
        'FontDialog1
        '
        Me.FontDialog1.Font = New System.Drawing.Font("新細明體", 18.0!, CType(((System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline) _
                    Or System.Drawing.FontStyle.Strikeout), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        '
        'MyXPButton3
        '
        Me.MyXPButton3.AdjustImageLocation = New System.Drawing.Point(0, 0)
        Me.MyXPButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MyXPButton3.BtnShape = MyXPButton.emunType.BtnShape.Normal
        Me.MyXPButton3.BtnStyle = MyXPButton.emunType.XPStyle.Default
        Me.MyXPButton3.Location = New System.Drawing.Point(8, 24)
        Me.MyXPButton3.Name = "MyXPButton3"
        Me.MyXPButton3.TabIndex = 5
        Me.MyXPButton3.Text = "選擇字型"
        '
        'BarX1
        '
        Me.BarX1.Location = New System.Drawing.Point(38, 56)
        Me.BarX1.Name = "BarX1"
        Me.BarX1.Size = New System.Drawing.Size(290, 42)
        Me.BarX1.TabIndex = 6
        Me.BarX1.TickStyle = System.Windows.Forms.TickStyle.None
        Me.BarX1.Visible = False
        '
        'BarY1
        '
        Me.BarY1.Location = New System.Drawing.Point(8, 144)
        Me.BarY1.Name = "BarY1"
        Me.BarY1.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.BarY1.Size = New System.Drawing.Size(42, 290)
        Me.BarY1.TabIndex = 6
        Me.BarY1.TickStyle = System.Windows.Forms.TickStyle.None
        Me.BarY1.Value = 10
        Me.BarY1.Visible = False
        '
        'MyXPButton4
        '
        Me.MyXPButton4.AdjustImageLocation = New System.Drawing.Point(0, 0)
        Me.MyXPButton4.BtnShape = MyXPButton.emunType.BtnShape.Normal
        Me.MyXPButton4.BtnStyle = MyXPButton.emunType.XPStyle.Default
        Me.MyXPButton4.Location = New System.Drawing.Point(144, 40)
        Me.MyXPButton4.Name = "MyXPButton4"
        Me.MyXPButton4.TabIndex = 8
        Me.MyXPButton4.Text = "儲存"
        Me.MyXPButton4.Visible = False
        '
        'Dial2
        '
        Me.Dial2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Dial2.Bevel.Style = NineRays.Win.Widgets.BevelStyle.Up
        Me.Dial2.LargeTickFrequency = 30
        Me.Dial2.Location = New System.Drawing.Point(171, 77)
        Me.Dial2.Maximum = 360
        Me.Dial2.Name = "Dial2"
        Me.Dial2.ShowNumbers = False
        Me.Dial2.ShowTicks = False
        Me.Dial2.Size = New System.Drawing.Size(70, 70)
        Me.Dial2.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.Dial2, "設定漸層角度")
        Me.Dial2.TotalAngle = 360
        Me.Dial2.Value = 270
        '
        'showColor
        '
        Me.showColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.showColor.Location = New System.Drawing.Point(99, 77)
        Me.showColor.Name = "showColor"
        Me.showColor.Size = New System.Drawing.Size(70, 70)
        Me.showColor.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(232, 45)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(32, 18)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "100%"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(64, 45)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(10, 18)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "0"
        '
        'alpha
        '
        Me.alpha.Location = New System.Drawing.Point(56, 56)
        Me.alpha.Maximum = 255
        Me.alpha.Name = "alpha"
        Me.alpha.Size = New System.Drawing.Size(200, 42)
        Me.alpha.TabIndex = 6
        Me.alpha.TickFrequency = 0
        Me.alpha.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.ToolTip1.SetToolTip(Me.alpha, "調整文字透明度")
        Me.alpha.Value = 255
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 64)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(42, 18)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "透明度"
        '
        'ColorDialog1
        '
        Me.ColorDialog1.Color = System.Drawing.Color.White
        '
        'ScaleBar
        '
        Me.ScaleBar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ScaleBar.Location = New System.Drawing.Point(24, 507)
        Me.ScaleBar.Maximum = 200
        Me.ScaleBar.Minimum = 1
        Me.ScaleBar.Name = "ScaleBar"
        Me.ScaleBar.Size = New System.Drawing.Size(400, 42)
        Me.ScaleBar.TabIndex = 6
        Me.ScaleBar.TickFrequency = 10
        Me.ScaleBar.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.ToolTip1.SetToolTip(Me.ScaleBar, "以調整桿調整圖片大小")
        Me.ScaleBar.Value = 100
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(424, 515)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 18)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "200%"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(16, 515)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(10, 18)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "1"
        '
        'imgInfo
        '
        Me.imgInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.imgInfo.AutoSize = True
        Me.imgInfo.Location = New System.Drawing.Point(462, 514)
        Me.imgInfo.Name = "imgInfo"
        Me.imgInfo.Size = New System.Drawing.Size(169, 18)
        Me.imgInfo.TabIndex = 11
        Me.imgInfo.Text = "圖片大小：           px ,            px"
        '
        'Dial1
        '
        Me.Dial1.Bevel.Style = NineRays.Win.Widgets.BevelStyle.None
        Me.Dial1.DialRadius = 20
        Me.Dial1.LargeTickFrequency = 30
        Me.Dial1.Location = New System.Drawing.Point(232, 8)
        Me.Dial1.Maximum = 360
        Me.Dial1.Name = "Dial1"
        Me.Dial1.PointerRadius = 13
        Me.Dial1.ShowNumbers = False
        Me.Dial1.ShowTicks = False
        Me.Dial1.Size = New System.Drawing.Size(48, 48)
        Me.Dial1.TabIndex = 12
        Me.Dial1.TotalAngle = 360
        Me.Dial1.Value = 270
        '
        'BarY
        '
        Me.BarY.Bevel.Style = NineRays.Win.Widgets.BevelStyle.None
        Me.BarY.Labels = New String() {Nothing}
        Me.BarY.LabelsPosition = NineRays.Win.Widgets.SliderElementsPosition.None
        Me.BarY.Location = New System.Drawing.Point(8, 144)
        Me.BarY.Name = "BarY"
        Me.BarY.Orientation = NineRays.Win.Widgets.Orientation.Vertical
        Me.BarY.Size = New System.Drawing.Size(24, 290)
        Me.BarY.SliderSize = New System.Drawing.Size(20, 20)
        Me.BarY.TabIndex = 13
        Me.BarY.TicksPosition = NineRays.Win.Widgets.SliderElementsPosition.None
        Me.ToolTip1.SetToolTip(Me.BarY, "調整簽章垂直位置")
        '
        'BarX
        '
        Me.BarX.Bevel.Style = NineRays.Win.Widgets.BevelStyle.None
        Me.BarX.Labels = New String() {Nothing}
        Me.BarX.LabelsPosition = NineRays.Win.Widgets.SliderElementsPosition.None
        Me.BarX.Location = New System.Drawing.Point(24, 56)
        Me.BarX.Name = "BarX"
        Me.BarX.Size = New System.Drawing.Size(290, 42)
        Me.BarX.SliderSize = New System.Drawing.Size(20, 20)
        Me.BarX.TabIndex = 14
        Me.BarX.Text = "AdvancedSlider1"
        Me.BarX.TicksPosition = NineRays.Win.Widgets.SliderElementsPosition.None
        Me.ToolTip1.SetToolTip(Me.BarX, "調整簽章水平位置")
        '
        'MyXPButton7
        '
        Me.MyXPButton7.AdjustImageLocation = New System.Drawing.Point(0, 0)
        Me.MyXPButton7.BtnShape = MyXPButton.emunType.BtnShape.Normal
        Me.MyXPButton7.BtnStyle = MyXPButton.emunType.XPStyle.Default
        Me.MyXPButton7.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.MyXPButton7.Location = New System.Drawing.Point(144, 40)
        Me.MyXPButton7.Name = "MyXPButton7"
        Me.MyXPButton7.TabIndex = 3
        Me.MyXPButton7.Text = "儲存"
        Me.MyXPButton7.Visible = False
        '
        'infoX
        '
        Me.infoX.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.infoX.Location = New System.Drawing.Point(526, 506)
        Me.infoX.MaxLength = 4
        Me.infoX.Name = "infoX"
        Me.infoX.Size = New System.Drawing.Size(32, 22)
        Me.infoX.TabIndex = 15
        Me.infoX.Text = ""
        Me.ToolTip1.SetToolTip(Me.infoX, "以絕對像素調整圖片大小")
        '
        'infoY
        '
        Me.infoY.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.infoY.Location = New System.Drawing.Point(582, 506)
        Me.infoY.MaxLength = 4
        Me.infoY.Name = "infoY"
        Me.infoY.Size = New System.Drawing.Size(32, 22)
        Me.infoY.TabIndex = 15
        Me.infoY.Text = ""
        Me.ToolTip1.SetToolTip(Me.infoY, "以絕對像素調整圖片大小")
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("新細明體", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label10.Location = New System.Drawing.Point(555, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(108, 32)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "圖片簽章"
        Me.Label10.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.MyXPButton3)
        Me.GroupBox2.Controls.Add(Me.Dial1)
        Me.GroupBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GroupBox2.Location = New System.Drawing.Point(470, 104)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(288, 64)
        Me.GroupBox2.TabIndex = 17
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "字型格式"
        Me.ToolTip1.SetToolTip(Me.GroupBox2, "設定字型大小與文字角度")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(142, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 18)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "文字角度"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.Rad2)
        Me.GroupBox3.Controls.Add(Me.Rad1)
        Me.GroupBox3.Controls.Add(Me.GroupBox5)
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        Me.GroupBox3.Location = New System.Drawing.Point(470, 176)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(288, 312)
        Me.GroupBox3.TabIndex = 18
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "文字特效"
        '
        'Rad2
        '
        Me.Rad2.Location = New System.Drawing.Point(16, 135)
        Me.Rad2.Name = "Rad2"
        Me.Rad2.TabIndex = 13
        Me.Rad2.Text = "漸層文字"
        '
        'Rad1
        '
        Me.Rad1.Checked = True
        Me.Rad1.Location = New System.Drawing.Point(16, 16)
        Me.Rad1.Name = "Rad1"
        Me.Rad1.Size = New System.Drawing.Size(64, 24)
        Me.Rad1.TabIndex = 13
        Me.Rad1.TabStop = True
        Me.Rad1.Text = "浮水印"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.labcolor1)
        Me.GroupBox5.Controls.Add(Me.labcolor2)
        Me.GroupBox5.Controls.Add(Me.alpha2)
        Me.GroupBox5.Controls.Add(Me.showColor)
        Me.GroupBox5.Controls.Add(Me.Dial2)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Location = New System.Drawing.Point(16, 143)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(272, 161)
        Me.GroupBox5.TabIndex = 12
        Me.GroupBox5.TabStop = False
        '
        'labcolor1
        '
        Me.labcolor1.Location = New System.Drawing.Point(56, 84)
        Me.labcolor1.Name = "labcolor1"
        Me.labcolor1.Size = New System.Drawing.Size(24, 24)
        Me.labcolor1.TabIndex = 0
        '
        'labcolor2
        '
        Me.labcolor2.Location = New System.Drawing.Point(56, 116)
        Me.labcolor2.Name = "labcolor2"
        Me.labcolor2.Size = New System.Drawing.Size(24, 24)
        Me.labcolor2.TabIndex = 0
        '
        'alpha2
        '
        Me.alpha2.Location = New System.Drawing.Point(56, 32)
        Me.alpha2.Maximum = 255
        Me.alpha2.Name = "alpha2"
        Me.alpha2.Size = New System.Drawing.Size(200, 42)
        Me.alpha2.TabIndex = 6
        Me.alpha2.TickFrequency = 0
        Me.alpha2.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.ToolTip1.SetToolTip(Me.alpha2, "調整文字透明度")
        Me.alpha2.Value = 255
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(64, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(10, 18)
        Me.Label14.TabIndex = 10
        Me.Label14.Text = "0"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(232, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(32, 18)
        Me.Label15.TabIndex = 10
        Me.Label15.Text = "100%"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 18)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "透明度"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 18)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "顏色"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 121)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 18)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "顏色"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.labcolor0)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.alpha)
        Me.GroupBox4.Location = New System.Drawing.Point(16, 24)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(272, 104)
        Me.GroupBox4.TabIndex = 11
        Me.GroupBox4.TabStop = False
        '
        'labcolor0
        '
        Me.labcolor0.Location = New System.Drawing.Point(72, 16)
        Me.labcolor0.Name = "labcolor0"
        Me.labcolor0.Size = New System.Drawing.Size(48, 24)
        Me.labcolor0.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.labcolor0, "設定浮水印文字顏色")
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(16, 24)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(29, 18)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "顏色"
        '
        'MyXPButton2
        '
        Me.MyXPButton2.AdjustImageLocation = New System.Drawing.Point(0, 0)
        Me.MyXPButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MyXPButton2.BtnShape = MyXPButton.emunType.BtnShape.Normal
        Me.MyXPButton2.BtnStyle = MyXPButton.emunType.XPStyle.Default
        Me.MyXPButton2.Location = New System.Drawing.Point(638, 506)
        Me.MyXPButton2.Name = "MyXPButton2"
        Me.MyXPButton2.TabIndex = 19
        Me.MyXPButton2.Text = "更新"
        Me.ToolTip1.SetToolTip(Me.MyXPButton2, "以絕對像素調整圖片大小")
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(774, 60)
        Me.Panel1.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.Panel1, "TalvoVo 電子商務論壇")
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.Location = New System.Drawing.Point(620, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(126, 60)
        Me.Panel2.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.Panel2, "DorneVex 小老闆的 e 化特助")
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem4})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem6, Me.MenuItem7, Me.MenuItem8, Me.MenuItem9})
        Me.MenuItem1.Text = "檔案(&F)"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 0
        Me.MenuItem6.Shortcut = System.Windows.Forms.Shortcut.CtrlO
        Me.MenuItem6.Text = "開啟圖片(&O)"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 1
        Me.MenuItem7.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.MenuItem7.Text = "儲存(&S)"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 2
        Me.MenuItem8.Text = "-"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 3
        Me.MenuItem9.Shortcut = System.Windows.Forms.Shortcut.CtrlC
        Me.MenuItem9.Text = "關閉(&C)"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 1
        Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem3, Me.MenuItem2, Me.MenuItem5})
        Me.MenuItem4.Text = "說明(&H)"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 0
        Me.MenuItem3.Text = "相關商品(&O)"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "-"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 2
        Me.MenuItem5.Text = "關於 圖片簽章精靈(&A)"
        '
        'Box2Visible
        '
        Me.Box2Visible.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Box2Visible.BackColor = System.Drawing.SystemColors.Control
        Me.Box2Visible.Checked = True
        Me.Box2Visible.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Box2Visible.Location = New System.Drawing.Point(360, 86)
        Me.Box2Visible.Name = "Box2Visible"
        Me.Box2Visible.Size = New System.Drawing.Size(80, 24)
        Me.Box2Visible.TabIndex = 21
        Me.Box2Visible.Text = "操作說明"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 15)
        Me.ClientSize = New System.Drawing.Size(774, 555)
        Me.Controls.Add(Me.Box2Visible)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.infoY)
        Me.Controls.Add(Me.infoX)
        Me.Controls.Add(Me.imgInfo)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.MyXPButton2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.BarY)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BarY1)
        Me.Controls.Add(Me.ScaleBar)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MyXPButton4)
        Me.Controls.Add(Me.MyXPButton1)
        Me.Controls.Add(Me.MyXPButton7)
        Me.Controls.Add(Me.BarX1)
        Me.Controls.Add(Me.BarX)
        Me.Controls.Add(Me.Label10)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(1024, 748)
        Me.Menu = Me.MainMenu1
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "圖片簽章精靈 v1.6"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.BarX1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarY1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.alpha, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ScaleBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.alpha2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
