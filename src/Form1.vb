' Lets the user load a picture, scale it by percent, and lay a caption over it at a chosen point
' and angle, in either a solid colour or a two-colour gradient, then save the result. Nearly every
' control event ends in ReSingText, which rebuilds the output from scratch. loadBmp holds the
' decoded original, ResetImageSize derives the scaled bmpBackground from it, and ReSingText paints
' bmpBackground plus the caption into a new bitmap shown in PictureBox1. Slider positions,
' colours, font and text are read from Setting.xml into a BaseSetting on Load, then copied back
' and written on Closing. A thread started on Load records whether a server call succeeds, and two
' panel clicks act only on that result; ModifyImage and its helpers resize encoded image bytes
' without touching the form's state.
Imports System.IO
Imports System.Threading
Public Class Form1

    ''' <summary>
    ''' Runs the parameterless constructor first, then shows MyXPButton7 in place of MyXPButton4;
    ''' the argument is not read.
    ''' </summary>
    Public Sub New(ByVal from As String)
        Me.New()
        Me.MyXPButton7.Visible = True
        Me.MyXPButton4.Visible = False
    End Sub
    '開啟舊檔
    Public Sub New(ByVal img As Image)
        ' Stores the supplied picture as the original and renders it before the form is shown.
        ' ResetImageSize scales from loadBmp, so loadBmp must be set before InitImage; the Load
        ' handler later applies saved slider values on top.
        Me.New()
        Me.loadBmp = img
        InitImage(Me.loadBmp)
        Me.MyXPButton7.Visible = True
        Me.MyXPButton4.Visible = False
    End Sub
    ''' <summary>
    ''' DefaultColor must follow InitializeComponent because it reads ColorDialog1 and writes to the
    ''' colour labels and preview control that InitializeComponent creates.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        '此為Windows Form設計工具所需。
        InitializeComponent()

        '在InitializeComponent()呼叫之後加入任何初始設定
        DefaultColor()
    End Sub

#Region "屬性"
    ''' <summary>
    ''' Extension of the last opened file, without the dot and in its original case. It stays empty
    ''' until OpenFile sees a name with a dot, and a later name without one keeps the previous
    ''' value.
    ''' </summary>
    Private _ImageSubFilename As String = ""
#End Region
#Region "外部 Property"
    '傳回 ImageMerge
    Public ReadOnly Property Image() As Object
        Get
            ' Each read re-renders, so every caller gets a new bitmap reflecting the current
            ' controls, or Nothing when no picture is loaded.
            Return ReSingText()
        End Get
    End Property
    '傳回 ImageMerge 的格式
    Public ReadOnly Property ImageSubFilename() As Object
        Get
            Return _ImageSubFilename
        End Get
    End Property
#End Region
    Private filepath As String = Application.StartupPath + "/Setting.ini"

    ''' <summary>
    ''' Filled by ReadFile with the whole content of the file chosen in OpenFileDialog1.
    ''' </summary>
    Private ByteBuffer() As Byte
    ''' <summary>
    ''' ResetImageSize always scales from this and not from bmpBackground, so a shrink followed by
    ''' an enlarge starts again from full detail.
    ''' </summary>
    Private loadBmp As Bitmap
    ''' <summary>
    ''' The scaled copy that ReSingText paints under the caption; its size also sets the maxima of
    ''' BarX and BarY.
    ''' </summary>
    Private bmpBackground As Bitmap  '背景實體
    ''' <summary>
    ''' Pixel size of the scaled picture as last computed by ResetImageSize; the size boxes compare
    ''' their text against these.
    ''' </summary>
    Private Rew, Reh As Integer
    Private xmlpath As String = Application.StartupPath + "/Setting.xml"
    ''' <summary>
    ''' Created with the form and started in Form1_Load, so CheckNetConnection runs off the UI
    ''' thread.
    ''' </summary>
    Private th As New Thread(AddressOf CheckNetConnection)
    ''' <summary>
    ''' Holds the settings table loaded from, or written to, xmlpath; bs wraps its first table.
    ''' </summary>
    Private ds As New Data.DataSet
    Private bs As BaseSetting
    ''' <summary>
    ''' color0 is the solid caption colour; color1 and color2 are the gradient's start and end
    ''' colours. Alpha comes from the alpha and alpha2 sliders, not from these.
    ''' </summary>
    Private color0, color1, color2 As System.Drawing.Color
    Public Sub ResetImageSize()
        If loadBmp Is Nothing Then Return
        '選擇X,Y大小
        Rew = loadBmp.Width * Me.ScaleBar.Value / 100
        Reh = loadBmp.Height * Me.ScaleBar.Value / 100
        ' Either side under 15 px is refused. At this point Rew and Reh already hold the refused
        ' size, while bmpBackground, the size boxes and the slider ranges keep the previous one.
        If Rew < 15 Or Reh < 15 Then
            MsgBox("圖片已到達最小尺寸限制")
            Return
        End If
        infoX.Text = CStr(Rew)
        infoY.Text = CStr(Reh)
        ' The scaled copy replaces bmpBackground. The slider maxima then follow its size, so the
        ' caption position can reach every column and row.
        Dim z As New Bitmap(Rew, Reh)
        Dim zg As Graphics = Graphics.FromImage(z)
        zg.DrawImage(loadBmp, 0, 0, Rew, Reh) '縮放圖片
        zg.Dispose()
        bmpBackground = z
        Me.BarX.Maximum = bmpBackground.Width
        Me.BarY.Maximum = bmpBackground.Height
        ' The return value is not needed here; the call refreshes PictureBox1.
        ReSingText()
    End Sub
    Public Sub InitImage(ByVal img As Bitmap)
        ' bmpBackground briefly holds img unscaled so the sliders can be sized. ResetImageSize
        ' then rebuilds it from loadBmp, not from img, so callers set loadBmp to the same picture
        ' first, as both callers here do.
        bmpBackground = img
        Me.ScaleBar.Value = 100
        ' The sliders take the picture's size first, or its middle may lie past their range.
        Me.BarX.Maximum = bmpBackground.Width
        Me.BarY.Maximum = bmpBackground.Height
        ' Centres the caption. The half size is a Double rounded to Integer, and setting Value
        ' raises ValueChanged, which re-renders.
        Me.BarX.Value = bmpBackground.Width / 2
        Me.BarY.Value = bmpBackground.Height / 2
        ResetImageSize()
    End Sub

    '傳回檔案內容
    Private Function ReadFile() As Byte()
        ' Reads from the file last chosen in OpenFileDialog1; with no stream the function returns
        ' Nothing.
        Dim input As Stream = OpenFileDialog1.OpenFile
        If Not (input Is Nothing) Then
            Dim filesize As Long = input.Length
            ' ReDim with filesize - 1 gives exactly filesize elements; an empty file gives an
            ' empty array.
            ReDim ByteBuffer(filesize - 1)
            input.Read(ByteBuffer, 0, filesize)
            input.Close()
            Return ByteBuffer
        End If
    End Function

    Public Sub OpenFile()
        Dim d As DialogResult = OpenFileDialog1.ShowDialog

        ' Cancel leaves the current picture, extension and settings untouched.
        If d = DialogResult.OK Then
            Dim fn As String = OpenFileDialog1.FileName
            ' Takes the text after the last dot and keeps its case: 'photo.JPG' gives 'JPG'.
            If fn.LastIndexOf(".") > -1 Then _ImageSubFilename = fn.Substring(fn.LastIndexOf(".") + 1)
            loadBmp = New Bitmap(New MemoryStream(File.ReadAllBytes(fn))) '選擇圖片 (read into memory, so the file is not held open)
            InitImage(loadBmp)
            ' Unchecking raises Box2Visible_CheckedChanged, which hides PictureBox2.
            Me.Box2Visible.Checked = False
        End If

    End Sub

    Private Sub MyXPButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyXPButton1.Click
        OpenFile()

    End Sub
    Public Function ReSingText() As Bitmap

        ' The swatches are refreshed with the current alpha even when no picture is loaded;
        ' labcolor1 and labcolor2 both take alpha2.
        Me.labcolor0.BackColor = Color.FromArgb(Me.alpha.Value, color0)
        Me.labcolor1.BackColor = Color.FromArgb(Me.alpha2.Value, color1)
        Me.labcolor2.BackColor = Color.FromArgb(Me.alpha2.Value, color2)
        If bmpBackground Is Nothing Then Return Nothing
        Dim Width As Integer = bmpBackground.Width
        Dim Height As Integer = bmpBackground.Height
        ' Each call draws into a new bitmap of bmpBackground's size, so nothing from an earlier
        ' caption survives.
        Dim bmp As New Bitmap(Width, Height)  '新底稿
        Dim FTB As New TextureBrush(bmpBackground)
        Dim ga As Graphics = Graphics.FromImage(bmp)
        ' White goes down first, so transparent parts of the picture come out white in the result.
        ga.FillRectangle(Brushes.White, 0, 0, Width, Height)  '清空底稿(背景為白色)
        ga.Dispose()
        ga = Graphics.FromImage(bmp)
        ga.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        ' The texture brush tiles from the origin and the bitmap is exactly the picture's size, so
        ' one full copy of the picture is painted.
        ga.FillRectangle(FTB, 0, 0, Width, Height) '畫背景(圖片)

        Dim Stext As String = TextBox1.Text  '文字
        Dim SizeS As SizeF
        SizeS = ga.MeasureString(Stext, FontDialog1.Font)
        Dim X As Integer = BarX.Value - SizeS.Width / 2
        Dim Y As Integer = BarY.Maximum - BarY.Value - SizeS.Height / 2
        Dim d As Integer = Dial1.Value
        d = GetTrueAngle(d)
        Dim theta As Double = Math.PI * d / 180
        ' BarY is inverted, with its maximum at the top edge, so raising it moves the caption up.
        ' The origin moves back half the text width along the rotated baseline and up half the
        ' height. For a 100×20 caption with BarX 200, 200 px from the top: at 0° the origin is
        ' (150, 190) and the text's middle falls on (200, 200); at 90° the origin is (200, 140).
        X = BarX.Value - SizeS.Width * Math.Cos(theta) / 2
        Y = BarY.Maximum - BarY.Value - SizeS.Width * Math.Sin(theta) / 2 - SizeS.Height / 2
        Dim state As System.Drawing.Drawing2D.GraphicsContainer
        ' The container scopes the translate and rotate to the caption drawing, and EndContainer
        ' restores the untransformed state.
        state = ga.BeginContainer
        ga.TranslateTransform(X, Y)
        ga.RotateTransform(GetTrueAngle(Dial1.Value))

        ' Rad1 selects the solid colour (mode 0); otherwise the gradient (mode 1) is used.
        Dim SelectIndex As Integer = IIf(Rad1.Checked = True, 0, 1)
        CallMode(ga, SelectIndex, Stext, SizeS)

        ga.EndContainer(state)
        ga.Dispose()
        FTB.Dispose()
        ' The same bitmap is both shown and returned, so Image and SaveFile get exactly what is on
        ' screen.
        PictureBox1.Image = bmp
        ReSetBar()
        Return (bmp)
    End Function
    ''' <summary>
    ''' Maps a dial value a to the drawing angle: 270 - a, plus 360 when negative, then subtracted
    ''' from 360. For 0..359 the result is a + 90 wrapped into 1..360: 0 gives 90, 180 gives 270,
    ''' 270 gives 360 and 300 gives 30.
    ''' </summary>
    Private Function GetTrueAngle(ByVal angle As Short) As Short
        Dim tarAngle As Short = 270 - angle
        If tarAngle < 0 Then
            tarAngle += 360
        End If
        Return 360 - tarAngle
    End Function
    ''' <summary>
    ''' Draws the caption at (0, 0) of whatever transform the caller set, so placement and rotation
    ''' come entirely from ReSingText. Index 0 uses color0 at alpha and index 1 the color1-to-color2
    ''' gradient at alpha2; any other index draws nothing.
    ''' </summary>
    Public Function CallMode(ByRef objGraphics As Graphics, ByVal SelectedIndex As Integer, ByVal StrText As String, ByVal strSize As SizeF)
        Dim x As Integer = 0
        Dim y As Integer = 0
        Select Case SelectedIndex
            Case 0
                Dim Brushy As New SolidBrush(Color.FromArgb(Me.alpha.Value, color0))
                objGraphics.DrawString(StrText, FontDialog1.Font, Brushy, x, y)
                Brushy.Dispose()
            Case 1
                ' The larger side sets the gradient's reach, so the line extends past both the
                ' long and the short side of the caption.
                Dim W As Integer = IIf(strSize.Width > strSize.Height, strSize.Width, strSize.Height)
                If W = 0 Then Exit Select ' An empty caption has no size, so there is nothing to draw.
                ' The gradient line runs 1.5 × the text's larger side out from the text's middle on
                ' each side. For example, a 40 px side with Dial2 at 0 gives a line from +60 to
                ' -60 on x.
                Dim xyp As XYPoint = GetPoints(W * 1.5, strSize.Width / 2, strSize.Height / 2)
                Dim BP As New System.Drawing.Drawing2D.LinearGradientBrush(xyp.StartPoint, xyp.EndPoint, Color.FromArgb(Me.alpha2.Value, color1), Color.FromArgb(Me.alpha2.Value, color2))
                objGraphics.DrawString(StrText, FontDialog1.Font, BP, x, y)
                BP.Dispose()
        End Select
    End Function
    Private Sub MyXPButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ReSingText()
    End Sub

    Private Sub MyXPButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyXPButton3.Click
        FontDialog1.ShowDialog()
        ReSingText()
    End Sub

    ''' <summary>
    ''' BarX and BarY are handled on ValueChanged, so programmatic moves from InitImage and InitPage
    ''' re-render too; the other sliders re-render only on Scroll. A mode switch raises
    ''' CheckedChanged on both radios, so it renders twice.
    ''' </summary>
    Private Sub Bar_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BarX.ValueChanged, BarY.ValueChanged, BarX1.Scroll, BarY1.Scroll, alpha.Scroll, alpha2.Scroll, Rad1.CheckedChanged, Rad2.CheckedChanged
        ReSingText()
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ReSingText()
    End Sub
    Public Sub DefaultColor()
        ' color0 and color2 both start as ColorDialog1's current colour and color1 as blue;
        ' InitPage later replaces all three with saved values.
        Dim oldColor As Color = ColorDialog1.Color
        color0 = oldColor
        color1 = Color.Blue
        color2 = oldColor
        Me.labcolor0.BackColor = color0
        Me.labcolor1.BackColor = color1
        Me.labcolor2.BackColor = color2


        ' Draws the gradient preview from color1 and color2.
        Me.SetPreShowColor()
    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ReSingText()
    End Sub
    Public Sub SaveFile()
        If bmpBackground Is Nothing Then Return ' Nothing is loaded, so there is nothing to save.
        If Me.SaveFileDialog1.ShowDialog = DialogResult.OK Then
            ' Renders again so that the file matches the current controls.
            Dim bmp As Bitmap = ReSingText()
            Dim filename As String = Me.SaveFileDialog1.FileName
            Dim sub_filename As String = ""
            If filename.LastIndexOf(".") > -1 Then sub_filename = filename.Substring(filename.LastIndexOf(".") + 1)
            ' The extension picks the encoder. No extension, or one GetImageFormat doesn't know,
            ' leaves the format to Bitmap.Save(String).
            Dim imgFormat As Imaging.ImageFormat = GetImageFormat(sub_filename.ToLower)
            If imgFormat Is Nothing Then
                bmp.Save(filename)
            Else
                bmp.Save(filename, imgFormat)
            End If
        End If
    End Sub
    Private Sub MyXPButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyXPButton4.Click
        SaveFile()
    End Sub
    '傳入 副檔名 並 傳回 Imaging.ImageFormat
    Public Function GetImageFormat(ByVal subfilename As String) As System.Drawing.Imaging.ImageFormat
        ' Case is ignored, so 'JPEG' and 'jpg' both give Jpeg. Anything else, such as 'tif', gives
        ' Nothing, which SaveFile treats as no explicit format.
        Dim ext As String = subfilename.ToLower
        If ext = "jpg" OrElse ext = "jpeg" Then Return Imaging.ImageFormat.Jpeg
        If ext = "gif" Then Return Imaging.ImageFormat.Gif
        If ext = "png" Then Return Imaging.ImageFormat.Png
        If ext = "bmp" Then Return Imaging.ImageFormat.Bmp
        Return Nothing
    End Function

    Public Sub ReSetBar()
        ' Each bar spans the group box less a 50 px margin, capped at the picture's size. With a
        ' 650 px wide box, a 400 px picture gives 400 and a 900 px one gives 600.
        Dim Pw As Integer = Me.GroupBox1.Width - 50
        Dim Ph As Integer = Me.GroupBox1.Height - 50
        If Not bmpBackground Is Nothing Then
            If Pw > bmpBackground.Width Then Pw = bmpBackground.Width
            If Ph > bmpBackground.Height Then Ph = bmpBackground.Height
        End If

        ' Adding GroupBox1's offset to PictureBox1's lines the bars up with the picture's top-left
        ' corner in form coordinates when PictureBox1 sits inside GroupBox1.
        BarX.Left = PictureBox1.Left + GroupBox1.Left
        BarX.Width = Pw
        BarY.Top = PictureBox1.Top + GroupBox1.Top
        BarY.Height = Ph
    End Sub
    Private Sub GroupBox1_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.SizeChanged
        ReSetBar()
    End Sub

    Private Sub ScaleBar_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScaleBar.Scroll
        ResetImageSize()
    End Sub
    Private Function GetTextPoints(ByVal R As Integer) As Point
        Dim angle As Integer = Me.Dial2.Value
        Dim theta As Double = Math.PI * angle / 180
        Dim theta180 As Double = Math.PI * (angle + 180) / 180
        Dim x As Integer = R * Math.Cos(theta)
        Dim y As Integer = R * Math.Sin(theta)
        Dim x180 As Integer = R * Math.Cos(theta180)
        Dim y180 As Integer = R * Math.Sin(theta180)
        Dim p As New Point(x, y)
        Return p
    End Function
    Private Sub Dial1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dial1.ValueChanged
        ReSingText()
        ' The label shows 360 minus the drawing angle, so dial 0 reads 270 °.
        Me.Label1.Text = String.Format("文字角度：{0} °", 360 - GetTrueAngle(Me.Dial1.Value))
    End Sub

    ''' <summary>
    ''' color0 feeds only the solid mode, so the gradient preview needs no refresh here, unlike in
    ''' SetColor1 and SetColor2.
    ''' </summary>
    Public Sub SetColor0()
        Dim d As DialogResult = ColorDialog1.ShowDialog
        If d = DialogResult.OK Then
            color0 = ColorDialog1.Color
            ReSingText()

        End If
    End Sub
    Public Sub SetColor1()
        Dim d As DialogResult = ColorDialog1.ShowDialog
        If d = DialogResult.OK Then
            color1 = ColorDialog1.Color
            ReSingText()
            SetPreShowColor()
        End If
    End Sub
    Public Sub SetColor2()
        Dim d As DialogResult = ColorDialog1.ShowDialog
        If d = DialogResult.OK Then
            color2 = ColorDialog1.Color
            ReSingText()
            SetPreShowColor()
        End If
    End Sub
    '傳入半徑 傳入X軸偏移量  傳入Y軸偏移量
    Private Function GetPoints(ByVal R As Integer, ByVal X As Integer, ByVal Y As Integer) As XYPoint
        ' Shifts both ends of the line by (X, Y); CallMode passes half the text size, so the line
        ' is centred on the text.
        Dim xyp As XYPoint = GetPoints(R)  '傳入偏移量
        xyp.StartPoint = New Point(xyp.StartPoint.X + X, xyp.StartPoint.Y + Y)
        xyp.EndPoint = New Point(xyp.EndPoint.X + X, xyp.EndPoint.Y + Y)
        Return xyp
    End Function
    '傳入半徑 傳回XY座標
    Private Function GetPoints(ByVal R As Integer) As XYPoint
        ' Returns the point at radius R in Dial2's direction and the point opposite it, so the
        ' line passes through the origin. Coordinates are rounded to whole pixels: R 60 at 90°
        ' gives (0, 60) and (0, -60), which puts color1 at the bottom and color2 at the top, since
        ' y grows downward.
        Dim angle As Integer = Me.Dial2.Value
        Dim theta As Double = Math.PI * angle / 180
        Dim theta180 As Double = Math.PI * (angle + 180) / 180
        Dim x As Integer = R * Math.Cos(theta)
        Dim y As Integer = R * Math.Sin(theta)
        Dim x180 As Integer = R * Math.Cos(theta180)
        Dim y180 As Integer = R * Math.Sin(theta180)
        Dim p As New Point(x, y)
        Dim p180 As New Point(x180, y180)
        Dim xyp As New XYPoint(p, p180)
        Return xyp
    End Function
    Public Sub SetPreShowColor()
        ' Uses the same Dial2 direction and colours as the caption gradient, with the line through
        ' the preview's top-left corner reaching 1.5 × its width each way; no alpha is applied
        ' here.
        Dim bmp As New Bitmap(Me.showColor.Width, Me.showColor.Height)
        Dim gg As Graphics = Graphics.FromImage(bmp)
        Dim w As Integer = CInt(showColor.Width * 1.5)
        Dim xyp As XYPoint = GetPoints(w)
        Dim BPC As New System.Drawing.Drawing2D.LinearGradientBrush(xyp.StartPoint, xyp.EndPoint, Me.color1, Me.color2)

        gg.FillRectangle(BPC, 0, 0, showColor.Width, showColor.Height)
        gg.DrawImage(bmp, New Point(0, 0))
        gg.Dispose()
        BPC.Dispose()
        Me.showColor.Image = bmp
    End Sub

    Private Sub Dial2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dial2.ValueChanged
        ' Both the preview and the caption depend on Dial2, so both are redrawn.
        SetPreShowColor()
        ReSingText()
    End Sub


    Private Sub labcolor1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SetColor1()
    End Sub

    Private Sub labcolor2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SetColor2()
    End Sub

    Private Sub labcolor0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labcolor0.Click
        SetColor0()
    End Sub

    Private Sub labcolor1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labcolor1.Click
        SetColor1()
    End Sub

    Private Sub labcolor2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labcolor2.Click
        SetColor2()
    End Sub
    Private Sub info_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles infoX.KeyDown, infoY.KeyDown
        ' KeyDown classifies the key, and KeyPress, which follows it for keys that produce a
        ' character, swallows it; the flag carries the decision between the two and is reset on
        ' every KeyDown. Main-row and keypad digits and Backspace pass, and any other character
        ' key is blocked.
        nonNumberEntered = False
        If (e.KeyCode < Keys.D0 OrElse e.KeyCode > Keys.D9) AndAlso (e.KeyCode < Keys.NumPad0 OrElse e.KeyCode > Keys.NumPad9) AndAlso e.KeyCode <> Keys.Back Then
            nonNumberEntered = True
        End If
    End Sub
    Private nonNumberEntered As Boolean = False

    Private Sub info_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles infoX.KeyPress, infoY.KeyPress
        If nonNumberEntered = True Then
            ' Stop the character from being entered into the control since it is non-numerical.
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Turns a typed width into a whole percent of the original, clamped to ScaleBar's 1..200. The
    ''' aspect ratio is always kept: an 800 px original typed as 400 becomes 50%. Nothing happens
    ''' when the text is empty, is no number or matches the current width.
    ''' </summary>
    Private Sub infoX_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles infoX.LostFocus
        If loadBmp Is Nothing Then Return
        If Me.infoX.Text.Length > 0 And (Rew.ToString <> Me.infoX.Text) And IsNumeric(Me.infoX.Text) Then
            Dim pc As Single = CSng(CInt(Me.infoX.Text) / loadBmp.Width * 100)
            If pc > Me.ScaleBar.Maximum Then pc = Me.ScaleBar.Maximum
            If pc < Me.ScaleBar.Minimum Then pc = Me.ScaleBar.Minimum
            Me.ScaleBar.Value = pc
            Me.infoY.Text = CInt(Reh * pc / 100)
            ResetImageSize()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors infoX_LostFocus from the height: a 600 px original typed as 150 gives 25%.
    ''' ResetImageSize then rewrites both boxes from the new size.
    ''' </summary>
    Private Sub infoY_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles infoY.LostFocus
        If loadBmp Is Nothing Then Return
        If Me.infoY.Text.Length > 0 And (Reh.ToString <> Me.infoY.Text) And IsNumeric(Me.infoY.Text) Then
            Dim pc As Single = CSng(CInt(Me.infoY.Text) / loadBmp.Height * 100)
            If pc > Me.ScaleBar.Maximum Then pc = Me.ScaleBar.Maximum
            If pc < Me.ScaleBar.Minimum Then pc = Me.ScaleBar.Minimum
            Me.ScaleBar.Value = pc
            Me.infoX.Text = CInt(Rew * pc / 100)
            ResetImageSize()
        End If
    End Sub
    '"image/gif","image/jpg","image/bmp","image/png"
    Public Function ModifyImage(ByVal original As Byte(), ByVal width As Integer, ByVal height As Integer, ByVal contentType As String, ByVal isThumbNail As Boolean) As Byte()
        Dim output As Byte()
        Dim ms As New MemoryStream(original)

        Dim originalImage As Bitmap = Drawing.Image.FromStream(ms)
        If width = -1 Then
            width = Fix(height / originalImage.Height * originalImage.Width)
        End If
        If height = -1 Then
            height = Fix(width / originalImage.Width * originalImage.Height)
        End If
        If originalImage.Width <= width And originalImage.Height <= height And False Then
            Return original
        End If

        ' The smaller ratio wins so that both sides fit. 800×600 into 400×400 gives ratios 0.5 and
        ' 0.667, so height becomes 300 and the result is 400×300.
        Dim ratioX As Double = width / originalImage.Width
        Dim ratioY As Double = height / originalImage.Height

        If ratioX < ratioY Then
            height = originalImage.Height * ratioX
        Else
            width = originalImage.Width * ratioY
        End If

        ' Bitmap(Image, width, height) scales the decoded picture into a new bitmap of that size.
        Dim thumbNail As New Bitmap(originalImage, width, height)
        ' Assigned back because the Palette getter returns a copy. Only a palette with entries is
        ' assigned: Mono's GDI+ refuses an empty one, which every 32-bit original gives.
        If originalImage.Palette.Entries.Length > 0 Then thumbNail.Palette = GetTransparentColorPalette(originalImage)

        ms = New MemoryStream
        If contentType.ToLower.EndsWith("gif") Then
            thumbNail.Save(ms, Drawing.Imaging.ImageFormat.Png)
        ElseIf contentType.ToLower.EndsWith("png") Then
            thumbNail.Save(ms, Drawing.Imaging.ImageFormat.Png)
        Else
            If isThumbNail = True Then
                ' The returned stream replaces ms; ToArray copies its whole content regardless of
                ' where its position is.
                ms = SaveJpgWithCompression(thumbNail, 40L)
            Else
                thumbNail.Save(ms, Drawing.Imaging.ImageFormat.Jpeg)

            End If
        End If
        thumbNail.Dispose()
        originalImage.Dispose()
        Return ms.ToArray
    End Function

    Private Sub SaveJpgWithCompression(ByVal original As Image, ByVal fileName As String, ByVal compression As Long)
        Dim params As New System.Drawing.Imaging.EncoderParameters(1)
        params.Param(0) = New System.Drawing.Imaging.EncoderParameter(System.Drawing.Imaging.Encoder.Quality, compression)
        Dim myImageCodecInfo As System.Drawing.Imaging.ImageCodecInfo = GetEncoderInfo("image/jpeg")
        original.Save(fileName, myImageCodecInfo, params)
    End Sub
    ''' <summary>
    ''' Encodes the image as JPEG with the given quality, 0 to 100, into a new stream, which is left
    ''' positioned at its end.
    ''' </summary>
    Private Function SaveJpgWithCompression(ByVal original As Image, ByVal compression As Long) As MemoryStream
        Dim f As MemoryStream = New MemoryStream
        Dim params As New System.Drawing.Imaging.EncoderParameters(1)
        params.Param(0) = New System.Drawing.Imaging.EncoderParameter(System.Drawing.Imaging.Encoder.Quality, compression)
        Dim myImageCodecInfo As System.Drawing.Imaging.ImageCodecInfo = GetEncoderInfo("image/jpeg")
        original.Save(f, myImageCodecInfo, params)
        Return f
    End Function
    Private Function GetTransparentColorPalette(ByVal original As Drawing.Bitmap) As Imaging.ColorPalette
        Dim pallette As Imaging.ColorPalette = original.Palette
        For i As Integer = 0 To pallette.Entries.Length - 1 - 1
            Dim entryColor As Color = pallette.Entries(i)
            If entryColor.A = 0 Then
                Dim newColor As Color = Color.FromArgb(0, entryColor)
                pallette.Entries(i) = newColor
            End If
        Next
        Return pallette
    End Function
    ''' <summary>
    ''' Searches the installed GDI+ encoders in order for an exact, case-sensitive MIME match,
    ''' returning Nothing when none matches.
    ''' </summary>
    Private Function GetEncoderInfo(ByVal mimeType As String) As System.Drawing.Imaging.ImageCodecInfo
        Dim j As Integer
        Dim encoders As System.Drawing.Imaging.ImageCodecInfo()
        encoders = System.Drawing.Imaging.ImageCodecInfo.GetImageEncoders()
        For j = 0 To encoders.Length - 1
            If encoders(j).MimeType = mimeType Then
                Return encoders(j)
            End If
        Next j
        Return Nothing
    End Function
    ''' <summary>
    ''' Touching a swatch, an alpha slider or Dial2 switches to the mode it belongs to: labcolor0
    ''' and alpha pick solid (Rad1), and the others pick the gradient (Rad2). Matching uses the
    ''' lowercased control Name, so renaming a control changes its mode. MouseDown comes before
    ''' Click, so the mode switches before a swatch's colour dialog opens.
    ''' </summary>
    Private Sub SelecttingRadioButton(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles labcolor0.MouseDown, labcolor1.MouseDown, labcolor2.MouseDown, Dial2.MouseDown, alpha2.MouseDown, alpha.MouseDown

        Dim ctlName As String = CType(sender, Control).Name.ToLower
        If ctlName = "labcolor0" OrElse ctlName = "alpha" Then
            Me.Rad1.Checked = True
        Else
            Me.Rad2.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Applies the same rule on Click. Checking an already checked radio raises no CheckedChanged,
    ''' so the repeat causes no extra render.
    ''' </summary>
    Public Sub SelecttingRadioButton(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dial2.Click, alpha.Click, alpha2.Click, labcolor0.Click, labcolor1.Click, labcolor2.Click
        Dim ctlName As String = CType(sender, Control).Name.ToLower
        If ctlName = "labcolor0" OrElse ctlName = "alpha" Then
            Me.Rad1.Checked = True
        Else
            Me.Rad2.Checked = True
        End If

    End Sub
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        th.Start()
        ' On the first run a default table from BaseSetting.Datasource is written, so the file
        ' exists on later runs.
        If File.Exists(xmlpath) Then
            ds.ReadXml(xmlpath)
        Else
            Dim obj As New ImageMerge.BaseSetting
            ds.Tables.Add(obj.Datasource)
            ds.WriteXml(xmlpath)
        End If
        ' InitPage pushes the saved values into the controls, after any InitImage from a
        ' constructor, so saved slider values replace the centred defaults.
        bs = New BaseSetting(ds.Tables(0))
        InitPage(bs)
    End Sub
    Public Function String2Color(ByVal str As String) As Color
        ' Parses '#RRGGBB' as three hex pairs after the first character: '#FF8000' gives 255, 128,
        ' 0 with full alpha. A string shorter than seven characters throws from Substring.
        Return Color.FromArgb(Convert.ToInt16(str.Substring(1, 2), 16), Convert.ToInt16(str.Substring(3, 2), 16), Convert.ToInt16(str.Substring(5, 2), 16))
    End Function
    Public Sub InitPage(ByVal bs As BaseSetting)
        ' BarX, BarY, Dial1, Dial2 and TextBox1 have change handlers, so these assignments already
        ' render, with the old colours and font, whenever a value changes. ScaleBar's value is set
        ' but not applied, since nothing here calls ResetImageSize.
        Me.BarX.Value = bs.BarX
        Me.BarY.Value = bs.BarY
        Me.ScaleBar.Value = bs.ScaleBar
        Me.Dial1.Value = bs.Dial1
        Me.Dial2.Value = bs.Dial2
        Me.alpha.Value = bs.alpha
        Me.alpha2.Value = bs.alpha2
        Me.TextBox1.Text = bs.ContentText
        color0 = String2Color(bs.labcolor0)
        color1 = String2Color(bs.labcolor1)
        color2 = String2Color(bs.labcolor2)
        Dim newFont As Font
        ' fs starts as Regular (0), and each saved flag is ORed in.
        Dim fs As FontStyle
        If bs.FontBold Then fs = fs Or FontStyle.Bold
        If bs.FontItalic Then fs = fs Or FontStyle.Italic
        If bs.FontStrikeout Then fs = fs Or FontStyle.Strikeout
        If bs.FontUnderline Then fs = fs Or FontStyle.Underline
        newFont = New Font(bs.FontName, CSng(bs.FontSize), fs, GraphicsUnit.Point, 136)
        Me.FontDialog1.Font = newFont
        If bs.Rad Then
            Me.Rad1.Checked = True
        Else
            Me.Rad2.Checked = True
        End If
        ' Shows the restored colours and font in the swatches, the preview and the picture.
        SetPreShowColor()
        ReSingText()
    End Sub
    Public Sub CheckNetConnection()
        ' Runs on th. AppHelper.testconn becomes True only if GetServerDate returns without
        ' throwing; any exception leaves it False.
        Try
            Dim client As New ImageMerge.dornevex.DorneVex
            client.GetServerDate()
            AppHelper.testconn = True
        Catch ex As Exception
            AppHelper.testconn = False
        Finally
            th.Abort()
        End Try
    End Sub
    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' The controls are copied into bs, bs.UploadData is called, and only then is ds written to
        ' xmlpath; InitPage reads these values back on the next Load.
        RestoreData(bs)
        bs.UploadData()
        ds.WriteXml(xmlpath)
    End Sub
    Public Sub RestoreData(ByVal bs As BaseSetting)
        bs.BarX = Me.BarX.Value
        bs.BarY = Me.BarY.Value
        bs.ScaleBar = Me.ScaleBar.Value
        bs.Dial1 = Me.Dial1.Value
        bs.Dial2 = Me.Dial2.Value
        bs.alpha = Me.alpha.Value
        bs.alpha2 = Me.alpha2.Value
        bs.ContentText = Me.TextBox1.Text
        ' Colours are stored as '#rrggbb' in lowercase hex, the form String2Color reads back;
        ' their alpha is kept by the alpha sliders instead.
        bs.labcolor0 = String.Format("#{0}{1}{2}", Byte2String(color0.R), Byte2String(color0.G), Byte2String(color0.B))
        bs.labcolor1 = String.Format("#{0}{1}{2}", Byte2String(color1.R), Byte2String(color1.G), Byte2String(color1.B))
        bs.labcolor2 = String.Format("#{0}{1}{2}", Byte2String(color2.R), Byte2String(color2.G), Byte2String(color2.B))
        With Me.FontDialog1
            bs.FontSize = .Font.Size
            bs.FontName = .Font.Name
            bs.FontBold = .Font.Bold
            bs.FontItalic = .Font.Italic
            bs.FontStrikeout = .Font.Strikeout
            bs.FontUnderline = .Font.Underline
        End With
        ' True means solid mode; InitPage checks Rad1 or Rad2 from it.
        bs.Rad = Me.Rad1.Checked

    End Sub
    Public Function Byte2String(ByVal b As Byte) As String
        ' Pads a single hex digit to two: 10 gives '0a' and 255 gives 'ff'.
        Dim s As String = Convert.ToString(b, 16)
        Return IIf(s.Length = 1, String.Format("0{0}", s), s)
    End Function
    Private Sub Panel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel1.Click
        ' Opens a web page in the default browser only when the background check has set testconn.
        If AppHelper.testconn Then System.Diagnostics.Process.Start("http://www.forum.example/")
    End Sub

    Private Sub Panel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel2.Click
        If AppHelper.testconn Then System.Diagnostics.Process.Start("http://www.vendor.example/")
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        Dim frmSOLMEBEX As New ImageMerge.frmSOLMEBEXVersion
        frmSOLMEBEX.ShowDialog()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        OpenFile()
    End Sub
    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        SaveFile()
    End Sub

    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        Me.Close()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Dim otherp As New ImageMerge.frmOtherProduct
        otherp.ShowDialog()
    End Sub

    Private Sub Box2Visible_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Box2Visible.CheckedChanged
        Me.PictureBox2.Visible = Me.Box2Visible.Checked
    End Sub
End Class
