Imports System.IO

''' <summary>
''' The main window's jobs, each driven through the controls and menus that the program joins to
''' them, on a black picture so that the caption's pixels can be found.
''' </summary>
Public Class Form1Tests
    ''' <summary>
    ''' StartForm deletes Setting.xml, so the form must write one whose first row matches every
    ''' column of a fresh BaseSetting's Datasource. Values are compared as lowercased strings, so
    ''' True and true count as equal.
    ''' </summary>
    <Fact>
    Public Sub FirstStartWritesTheDefaultsAndCloseSavesWhatTheNextStartShows()
        Dim first As Form1 = StartForm()
        Dim written As New Data.DataSet
        written.ReadXml(SettingPath)
        Dim defaults As Data.DataTable = New BaseSetting().Datasource
        For Each column As Data.DataColumn In defaults.Columns
            Assert.Equal(defaults.Rows(0)(column).ToString.ToLower, written.Tables(0).Rows(0)(column.ColumnName).ToString.ToLower)
        Next
        Assert.Equal("我的圖片", first.TextBox1.Text)
        Assert.True(first.Rad2.Checked)

        ' Each value set here differs from what a first start shows, so the second form can show
        ' it only if closing wrote it out and the next start read it back.
        first.TextBox1.Text = "Saved"
        first.BarX.Value = 20
        first.BarY.Value = 30
        first.ScaleBar.Value = 150
        first.Dial1.Value = 300
        first.Dial2.Value = 90
        first.alpha.Value = 100
        first.alpha2.Value = 50
        first.Rad1.Checked = True
        first.FontDialog1.Font = New Font(first.FontDialog1.Font.FontFamily, 24, FontStyle.Bold Or FontStyle.Underline)
        ' Colour parts below 16 must keep their two hex digits in the file.
        first.ColorDialog1.Color = Color.FromArgb(10, 11, 12)
        ' The timer waits for the colour dialog that labcolor0 opens and clicks its OK, so the
        ' dialog returns the colour set just above.
        AnswerDialog("OK")
        first.labcolor0.PerformClick()
        ' The second Form1 below is built without StartForm, so Setting.xml is not deleted and it
        ' reads the file that this close left.
        first.MenuItem9.PerformClick()
        Assert.True(first.IsDisposed)

        Using second As New Form1
            second.Show()
            Assert.Equal("Saved", second.TextBox1.Text)
            Assert.Equal(New Integer() {20, 30, 150, 300, 90, 100, 50}, New Integer() {second.BarX.Value, second.BarY.Value, second.ScaleBar.Value, second.Dial1.Value, second.Dial2.Value, second.alpha.Value, second.alpha2.Value})
            Assert.True(second.Rad1.Checked)
            Assert.Equal(24.0F, second.FontDialog1.Font.Size)
            Assert.True(second.FontDialog1.Font.Bold AndAlso second.FontDialog1.Font.Underline AndAlso Not second.FontDialog1.Font.Italic)
            ' The expected colour joins the alpha slider's 100 with the 10, 11, 12 picked in the
            ' dialog, so the colour and its transparency must both survive the round trip.
            Assert.Equal(Color.FromArgb(100, 10, 11, 12).ToArgb, second.labcolor0.BackColor.ToArgb)
        End Using
    End Sub

    <Fact>
    Public Sub OpenShowsThePictureAtFullSizeWithTheCaptionInTheMiddle()
        ' The file has a fixed name in the temp folder, so each run overwrites the file that the
        ' last run left.
        Dim file As String = Path.Combine(Path.GetTempPath, "imagemerge-open.png")
        Picture(300, 200).Save(file, Imaging.ImageFormat.Png)
        Using f As Form1 = StartForm()
            ' The scale is set to 50 first so that the assertion below shows opening a picture
            ' resets it to 100, full size.
            f.ScaleBar.Value = 50
            f.OpenFileDialog1.FileName = file
            AnswerDialog("Open")
            f.MenuItem6.PerformClick()
            Assert.Equal(100, f.ScaleBar.Value)
            Assert.Equal("300", f.infoX.Text)
            Assert.Equal("200", f.infoY.Text)
            ' The extension of the opened file, without its dot.
            Assert.Equal("png", f.ImageSubFilename)
            ' The overlay that a start with no picture shows, as TheHelpBoxShowsTheOverlay checks,
            ' is hidden once a picture is open.
            Assert.False(f.PictureBox2.Visible)
            ' CaptionBounds boxes every non-black pixel, and on the 300 by 200 picture the box's
            ' middle must lie within 5 px of (150, 100), the picture's centre.
            Dim caption As Rectangle = CaptionBounds(f.PictureBox1.Image)
            Assert.InRange(caption.Left + caption.Width \ 2, 145, 155)
            Assert.InRange(caption.Top + caption.Height \ 2, 95, 105)
        End Using
    End Sub

    <Fact>
    Public Sub TypingTheCaptionRedrawsIt()
        ' The black picture is given at construction, but the form still goes through StartForm,
        ' which deletes Setting.xml, so the caption settings are the first-start defaults.
        Using f As Form1 = StartForm(New Form1(Picture(300, 200)))
            f.TextBox1.Text = "I"
            Dim narrow As Integer = CaptionBounds(f.PictureBox1.Image).Width
            f.TextBox1.Text = "WWWW"
            Assert.True(CaptionBounds(f.PictureBox1.Image).Width > narrow * 3)
        End Using
    End Sub

    <Fact>
    Public Sub EmptyingTheGradientCaptionLeavesThePictureUncaptioned()
        Using f As Form1 = StartForm(New Form1(Picture(300, 200)))
            ' Rad2, the gradient mode, is the first-start choice, so this test goes down the
            ' gradient path.
            Assert.True(f.Rad2.Checked)
            f.TextBox1.Text = ""
            ' CaptionBounds gives Rectangle.Empty only when no pixel is non-black, so an empty
            ' caption may draw nothing at all.
            Assert.Equal(Rectangle.Empty, CaptionBounds(f.PictureBox1.Image))
            f.TextBox1.Text = "New"
            Assert.NotEqual(Rectangle.Empty, CaptionBounds(f.PictureBox1.Image))
        End Using
    End Sub

    <Fact>
    Public Sub TheChosenFontSizesTheCaption()
        Using f As Form1 = StartForm(New Form1(Picture(300, 200)))
            Dim before As Integer = CaptionBounds(f.Image).Height
            ' The dialog is answered OK, so the font set on it before MyXPButton3 opens it is the
            ' one the caption takes, and at 36 pt the caption must be more than 1.5 times as tall.
            f.FontDialog1.Font = New Font(f.FontDialog1.Font.FontFamily, 36)
            AnswerDialog("OK")
            f.MyXPButton3.PerformClick()
            Assert.True(CaptionBounds(f.PictureBox1.Image).Height > before * 1.5)
        End Using
    End Sub

    <Fact>
    Public Sub TheTextDialTurnsTheCaptionAndLabel1ShowsTheAngle()
        Using f As Form1 = StartForm(New Form1(Picture(300, 200)))
            Dim level As Rectangle = CaptionBounds(f.Image)
            ' At the default angle the caption runs level, wider than it is tall.
            Assert.True(level.Width > level.Height)
            ' 0 on the dial points down: the caption runs downwards, 270 degrees from the rest.
            f.Dial1.Value = 0
            Assert.Equal("文字角度：270 °", f.Label1.Text)
            Dim turned As Rectangle = CaptionBounds(f.PictureBox1.Image)
            Assert.True(turned.Height > turned.Width)
            ' Turned upright, the caption's height takes over its level width, within 4 px either
            ' way.
            Assert.InRange(turned.Height, level.Width - 4, level.Width + 4)
        End Using
    End Sub

    <Fact>
    Public Sub ThePositionSlidersMoveTheCaptionAndZeroIsTheBottomLeft()
        Using f As Form1 = StartForm(New Form1(Picture(300, 200)))
            ' Position 0, 0 is the bottom left corner. The bottom is exactly 200, the picture's
            ' height, because CaptionBounds puts Bottom one past the lowest non-black row.
            f.BarX.Value = 0
            f.BarY.Value = 0
            Dim corner As Rectangle = CaptionBounds(f.PictureBox1.Image)
            ' The caption's middle, between two characters, may leave a column or two blank.
            Assert.InRange(corner.Left, 0, 4)
            Assert.Equal(200, corner.Bottom)
            ' At 300, 200, the picture's width and height, the caption must reach the top right
            ' corner, with Top exactly 0 and Right within 4 px of 300.
            f.BarX.Value = 300
            f.BarY.Value = 200
            corner = CaptionBounds(f.PictureBox1.Image)
            Assert.InRange(corner.Right, 296, 300)
            Assert.Equal(0, corner.Top)
        End Using
    End Sub

    <Fact>
    Public Sub TheWatermarkDrawsInItsColourAndTransparency()
        Using f As Form1 = StartForm(New Form1(Picture(300, 200)))
            ' Picking a colour through labcolor0 switches the mode to Rad1, the watermark, which
            ' the next assertion checks.
            f.ColorDialog1.Color = Color.Red
            AnswerDialog("OK")
            f.labcolor0.PerformClick()
            Assert.True(f.Rad1.Checked)
            f.alpha.Value = 128
            ' On black, red drawn at alpha 128 blends to 255 × 128 / 255 = 128 in red and 0 in
            ' green and blue. The brightest red pixel is allowed 126 to 130.
            Dim pixels As Dictionary(Of Point, Color) = CaptionPixels(f.Image)
            Assert.All(pixels.Values, Sub(p) Assert.True(p.G = 0 AndAlso p.B = 0))
            Assert.InRange(pixels.Values.Max(Function(p) p.R), 126, 130)
            ' The swatch shows the chosen colour with the alpha slider's value as its alpha.
            Assert.Equal(Color.FromArgb(128, Color.Red).ToArgb, f.labcolor0.BackColor.ToArgb)
        End Using
    End Sub

    <Fact>
    Public Sub TheGradientRunsBetweenItsTwoColoursAlongTheDial()
        Using f As Form1 = StartForm(New Form1(Picture(300, 200)))
            ' Rad1 is set first, so Rad2 being checked afterwards shows that picking a gradient
            ' colour through labcolor1 or labcolor2 switches the mode back.
            f.Rad1.Checked = True
            f.ColorDialog1.Color = Color.Red
            AnswerDialog("OK")
            f.labcolor1.PerformClick()
            f.ColorDialog1.Color = Color.Blue
            AnswerDialog("OK")
            f.labcolor2.PerformClick()
            Assert.True(f.Rad2.Checked)
            ' 0 on the gradient dial starts the first colour on the right.
            f.Dial2.Value = 0
            ' With red starting on the right and blue on the left, no pixel may carry green. Blue
            ' must outweigh red in the caption's left quarter and red must outweigh blue in its
            ' right quarter, where each quarter is measured on the caption's own box, so a 100 px
            ' wide caption gives 25 px at each side.
            Dim pixels As Dictionary(Of Point, Color) = CaptionPixels(f.Image)
            Assert.All(pixels.Values, Sub(p) Assert.Equal(0, p.G))
            Dim bounds As Rectangle = CaptionBounds(f.Image)
            Dim leftQuarter = pixels.Where(Function(p) p.Key.X < bounds.Left + bounds.Width \ 4).Select(Function(p) p.Value)
            Dim rightQuarter = pixels.Where(Function(p) p.Key.X >= bounds.Right - bounds.Width \ 4).Select(Function(p) p.Value)
            Assert.True(leftQuarter.Sum(Function(p) CInt(p.B)) > leftQuarter.Sum(Function(p) CInt(p.R)))
            Assert.True(rightQuarter.Sum(Function(p) CInt(p.R)) > rightQuarter.Sum(Function(p) CInt(p.B)))
            ' The top right pixel of the gradient swatch must be redder than its top left,
            ' matching the caption.
            Dim swatch As Bitmap = f.showColor.Image
            Assert.True(swatch.GetPixel(swatch.Width - 1, 0).R > swatch.GetPixel(0, 0).R)
        End Using
    End Sub

    <Fact>
    Public Sub PressingAWatermarkControlPicksRad1AndAGradientControlRad2()
        Using f As Form1 = StartForm()
            ' A single left press at (1, 1), raised through each control's protected OnMouseDown
            ' as a real press would be.
            Dim press As New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)
            ' After the first press every press flips the mode, and alpha comes twice, each time
            ' straight after a gradient control. Rad1 must be checked only after labcolor0 or
            ' alpha, and Rad2 must always be its opposite.
            For Each c As Control In New Control() {f.labcolor1, f.labcolor0, f.labcolor2, f.alpha, f.alpha2, f.alpha, f.Dial2}
                Raise(c, "OnMouseDown", press)
                Assert.Equal(c Is f.labcolor0 OrElse c Is f.alpha, f.Rad1.Checked)
                Assert.Equal(Not f.Rad1.Checked, f.Rad2.Checked)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub TheScaleSliderAndTypedSizesResizeThePicture()
        Using f As Form1 = StartForm(New Form1(Picture(300, 200)))
            ' TrackBar raises Scroll only for the user's moves, not for a Value set in code, so
            ' OnScroll is raised by hand. Scale 50 halves 300 by 200 to 150 by 100.
            f.ScaleBar.Value = 50
            Raise(f.ScaleBar, "OnScroll", EventArgs.Empty)
            Assert.Equal(New Size(150, 100), CType(f.Image, Bitmap).Size)
            Assert.Equal("150", f.infoX.Text)
            ' Below 15 px a message says so, and the picture keeps its size.
            f.ScaleBar.Value = 5
            ' At 5 % the 300 by 200 picture would become 15 by 10, and 10 falls below 15.
            Dim message As Form = Nothing
            ' AnswerDialog hands over the message window so that the test can show one opened, and
            ' then clicks its OK.
            AnswerDialog("OK", Sub(d) message = d)
            Raise(f.ScaleBar, "OnScroll", EventArgs.Empty)
            Assert.NotNull(message)
            Assert.Equal(New Size(150, 100), CType(f.Image, Bitmap).Size)

            ' A width of 600 typed in and left scales by 600 / 300 = 200 %, and the height follows
            ' to 400.
            f.infoX.Text = "600"
            Raise(f.infoX, "OnLostFocus", EventArgs.Empty)
            Assert.Equal(200, f.ScaleBar.Value)
            Assert.Equal(New Size(600, 400), CType(f.Image, Bitmap).Size)
            ' A height of 50 is a quarter of the original 200, so the width becomes a quarter of
            ' 300, which is 75.
            f.infoY.Text = "50"
            Raise(f.infoY, "OnLostFocus", EventArgs.Empty)
            Assert.Equal("75", f.infoX.Text)
            Assert.Equal(New Size(75, 50), CType(f.Image, Bitmap).Size)
            ' A shifted digit key types a symbol, which leaves the size as it is.
            For Each box As TextBox In New TextBox() {f.infoX, f.infoY}
                box.Text = "!"
                Raise(box, "OnLostFocus", EventArgs.Empty)
            Next
            Assert.Equal(New Size(75, 50), CType(f.Image, Bitmap).Size)
        End Using
    End Sub

    <Fact>
    Public Sub TheSizeBoxesTakeDigitsOnly()
        Using f As Form1 = StartForm()
            ' After each KeyDown the same x is typed, yet only A and OemMinus must be swallowed
            ' while the top-row 7, the number-pad 3 and Backspace pass, so the filter goes by the
            ' key pressed, not by the character.
            For Each key As Keys In New Keys() {Keys.A, Keys.D7, Keys.OemMinus, Keys.NumPad3, Keys.Back}
                Raise(f.infoY, "OnKeyDown", New KeyEventArgs(key))
                Dim typed As New KeyPressEventArgs("x"c)
                Raise(f.infoY, "OnKeyPress", typed)
                Assert.Equal(key = Keys.A OrElse key = Keys.OemMinus, typed.Handled)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub SaveWritesTheMergedPictureInTheFormatOfItsExtension()
        Dim file As String = Path.Combine(Path.GetTempPath, "imagemerge-save.jpg")
        ' The file is deleted first, so its absence after the first form shows that nothing was
        ' written.
        System.IO.File.Delete(file)
        ' With no picture loaded there is nothing to save, and no dialog opens.
        Using f As Form1 = StartForm()
            f.SaveFileDialog1.FileName = file
            ' No dialog opens to stop this timer, so it is stopped by hand. Left running, it would
            ' still be looking for a Save button when the next form's dialog opens.
            Dim answer As Timer = AnswerDialog("Save")
            f.MenuItem7.PerformClick()
            answer.Stop()
            Assert.False(System.IO.File.Exists(file))
        End Using
        Using f As Form1 = StartForm(New Form1(Picture(300, 200)))
            f.SaveFileDialog1.FileName = file
            AnswerDialog("Save")
            f.MenuItem7.PerformClick()
        End Using
        ' The .jpg name must yield a JPEG file at the picture's 300 by 200.
        Using saved As Image = Image.FromFile(file)
            Assert.Equal(Imaging.ImageFormat.Jpeg.Guid, saved.RawFormat.Guid)
            Assert.Equal(New Size(300, 200), saved.Size)
        End Using
    End Sub

    <Fact>
    Public Sub GetImageFormatKnowsFourFormatsByExtension()
        Using f As New Form1
            ' Case does not matter, as JPEG and Png show; both jpg and JPEG give Jpeg, and an
            ' unknown or empty extension gives Nothing.
            Assert.Equal(Imaging.ImageFormat.Jpeg, f.GetImageFormat("jpg"))
            Assert.Equal(Imaging.ImageFormat.Jpeg, f.GetImageFormat("JPEG"))
            Assert.Equal(Imaging.ImageFormat.Gif, f.GetImageFormat("gif"))
            Assert.Equal(Imaging.ImageFormat.Png, f.GetImageFormat("Png"))
            Assert.Equal(Imaging.ImageFormat.Bmp, f.GetImageFormat("bmp"))
            Assert.Null(f.GetImageFormat("tif"))
            Assert.Null(f.GetImageFormat(""))
        End Using
    End Sub

    <Fact>
    Public Sub TheHelpBoxShowsTheOverlay()
        Using f As Form1 = StartForm()
            ' With no picture loaded the overlay starts visible, and Box2Visible's check state
            ' drives it both ways.
            Assert.True(f.PictureBox2.Visible)
            f.Box2Visible.Checked = False
            Assert.False(f.PictureBox2.Visible)
            f.Box2Visible.Checked = True
            Assert.True(f.PictureBox2.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub RelatedProductsOpensAndItsButtonClosesIt()
        Using f As Form1 = StartForm()
            ' The program is marked offline, so clicking a picture in the related products window
            ' must open nothing while the test is inside that window.
            AppHelper.testconn = False
            Dim seen As Form = Nothing
            AnswerDialog("確定", Sub(d)
                                   seen = d
                                   ' Offline, a picture's click opens nothing.
                                   Raise(CType(d, frmOtherProduct).PictureBox1, "OnClick", EventArgs.Empty)
                               End Sub)
            ' The window that MenuItem3 opens must be frmOtherProduct, and clicking its 確定 button
            ' leaves it hidden.
            f.MenuItem3.PerformClick()
            Assert.IsType(Of frmOtherProduct)(seen)
            Assert.False(seen.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsTheNameAndVersionOfTheTitle()
        Using f As Form1 = StartForm()
            Dim seen As Form = Nothing
            AnswerDialog("確定", Sub(d) seen = d)
            f.MenuItem5.PerformClick()
            Dim about As frmSOLMEBEXVersion = Assert.IsType(Of frmSOLMEBEXVersion)(seen)
            ' Label1 of the About box must repeat the main window's title.
            Assert.Equal(f.Text, about.Label1.Text)
            Assert.False(about.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub AnotherProgramGetsTheMergedPictureFromTheDialog()
        Dim given As Bitmap = Picture(300, 200)
        ' ShowDialog bypasses StartForm, so the settings file is deleted here by hand.
        File.Delete(SettingPath)
        Using f As New Form1(given)
            AnswerDialog("儲存")
            ' ShowDialog blocks until the timer clicks 儲存, which must close the form with OK.
            Assert.Equal(DialogResult.OK, f.ShowDialog())
            Dim merged As Bitmap = f.Image
            Assert.Equal(given.Size, merged.Size)
            Assert.NotEqual(Rectangle.Empty, CaptionBounds(merged))
            ' A picture handed in, rather than opened from a file, leaves ImageSubFilename empty.
            Assert.Equal("", f.ImageSubFilename)
        End Using
        ' Built from a string rather than a picture, the form still returns OK but has no merged
        ' picture.
        Using f As New Form1("text")
            AnswerDialog("儲存")
            Assert.Equal(DialogResult.OK, f.ShowDialog())
            Assert.Null(f.Image)
        End Using
    End Sub

    <Fact>
    Public Sub ModifyImageFitsThePictureIntoTheBox()
        ' The same 1000 by 500 black picture, once as PNG and once as GIF.
        Dim original As New MemoryStream
        Picture(1000, 500).Save(original, Imaging.ImageFormat.Png)
        Dim gif As New MemoryStream
        Picture(1000, 500).Save(gif, Imaging.ImageFormat.Gif)
        Using f As New Form1
            ' Fitting 1000 by 500 into 300 by 300 keeps the 2:1 aspect, since the width limits at
            ' 300 / 1000 = 0.3, which gives 300 by 150.
            Using fitted As Image = Image.FromStream(New MemoryStream(f.ModifyImage(original.ToArray, 300, 300, "image/png", False)))
                Assert.Equal(New Size(300, 150), fitted.Size)
                Assert.Equal(Imaging.ImageFormat.Png.Guid, fitted.RawFormat.Guid)
            End Using
            ' -1 keeps the aspect from the other side; a GIF's palette comes along.
            Using fitted As Image = Image.FromStream(New MemoryStream(f.ModifyImage(gif.ToArray, -1, 100, "image/gif", False)))
                ' With width -1, the height of 100 sets the scale to 100 / 500 = 0.2 and the width
                ' follows to 200, and the GIF comes back as PNG.
                Assert.Equal(New Size(200, 100), fitted.Size)
                Assert.Equal(Imaging.ImageFormat.Png.Guid, fitted.RawFormat.Guid)
            End Using
            ' With image/jpeg and True the same fit comes back as a JPEG, still 300 by 150.
            Using fitted As Image = Image.FromStream(New MemoryStream(f.ModifyImage(original.ToArray, 300, 300, "image/jpeg", True)))
                Assert.Equal(New Size(300, 150), fitted.Size)
                Assert.Equal(Imaging.ImageFormat.Jpeg.Guid, fitted.RawFormat.Guid)
            End Using
        End Using
    End Sub
End Class
