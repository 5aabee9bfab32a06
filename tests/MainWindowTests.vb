''' <summary>
''' The main window's jobs, each driven through its menu, toolbar, scroll bars, radio buttons,
''' mouse and dialogs, with the result read from the pictures, labels and files.
''' </summary>
Public Class MainWindowTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a fresh instance of this class, so each gets its own empty temporary folder,
    ''' created in the constructor and deleted with its contents in Dispose.
    ''' </summary>
    ReadOnly folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())

    Public Sub New()
        IO.Directory.CreateDirectory(folder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        IO.Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub Start_ShowsTheDemoPictureItsValuesAndTheDefaults()
        Using frm As frmMain = Start()
            Dim pic As Image = frm.picOriginal.Image
            Assert.Equal(New Size(320, 240), pic.Size)
            Assert.Equal(Color.FromArgb(70, 110, 160).ToArgb(), CType(pic, Bitmap).GetPixel(5, 5).ToArgb())
            Assert.Equal("Size: 320 x 240", frm.pnlSize.Text)
            Assert.Equal("Color Depth: 24 bpp", frm.pnlColorDepth.Text)
            ' The resolution label rounds each resolution to a whole number, so the expected text
            ' is built the same way from the picture.
            Assert.Equal("Image Resolution: " & CInt(pic.HorizontalResolution) & " x " & CInt(pic.VerticalResolution), frm.pnlImageRes.Text)
            Assert.Equal({"0", "0", "55", "55"}, {frm.lblXLocation.Text, frm.lblYLocation.Text, frm.lblWatermarkAlphaValue.Text, frm.lblShadowAlphaValue.Text})
            Assert.True(frm.rad3D.Checked)
            Assert.Equal({Color.White, Color.Black}, {frm.lblFont.ForeColor, frm.lblFont.BackColor})
            Assert.Equal(26, frm.lblFont.Font.Size)
            Assert.Null(frm.picNew.Image)
        End Using
    End Sub

    <Fact>
    Public Sub ApplyWatermark_DrawsTheTextOnACopy_FromMenuAndToolbar_WithoutStacking()
        Using frm As frmMain = Start()
            ' A separate copy, so the comparisons below measure what the apply drew rather than a
            ' picture the form might change.
            Dim original As New Bitmap(frm.picOriginal.Image)
            frm.mnuWatermarkApplyWatermark.PerformClick()
            Dim drawn As New Bitmap(frm.picNew.Image)

            'White text at 0,0 and its black shadow at 2,2, inside the text's measured size
            Dim box As Rectangle = Changed(original, drawn)
            Dim size As SizeF = Graphics.FromImage(drawn).MeasureString(frm.txtInput.Text, frm.lblFont.Font)
            ' The changed area must reach at least half the measured text size, so the text really
            ' drew. It may reach at most 3 pixels past that size, which leaves room for the
            ' 2-pixel shadow offset.
            Assert.InRange(box.Left, 0, 10)
            Assert.InRange(box.Top, 0, 15)
            Assert.InRange(box.Right, CInt(size.Width / 2), CInt(size.Width) + 3)
            Assert.InRange(box.Bottom, CInt(size.Height / 2), CInt(size.Height) + 3)
            ' A light pixel where the white text blends in and a dark one where the black shadow
            ' does show that both layers were drawn.
            Assert.Contains(Pixels(drawn), Function(c) c.R > 100 AndAlso c.G > 120)
            Assert.Contains(Pixels(drawn), Function(c) c.R < 60)
            ' The shown picture stays untouched; the text goes onto a copy shown in picNew.
            Assert.True(Changed(original, frm.picOriginal.Image).IsEmpty)

            ' Clearing picNew and applying again from the toolbar must give exactly the same
            ' picture, which would not hold if the second pass drew over the first result.
            frm.picNew.Image = Nothing
            Click(frm, frm.tbrApplyWatermark)
            Assert.True(Changed(drawn, frm.picNew.Image).IsEmpty)

            'A GIF loads as a palette picture, which takes the text on a full colour copy
            LoadPicture(frm, "orange.gif", Color.Orange, Imaging.ImageFormat.Gif)
            ' 8 bpp shows the GIF is held as a palette picture. Applying must still succeed with
            ' no message box and produce a picture that differs from it.
            Assert.Equal("Color Depth: 8 bpp", frm.pnlColorDepth.Text)
            Assert.Null(Message(Sub() frm.mnuWatermarkApplyWatermark.PerformClick()))
            Assert.False(Changed(frm.picOriginal.Image, frm.picNew.Image).IsEmpty)
        End Using
    End Sub

    <Fact>
    Public Sub DropShadowAnd3D_SetTheAlphasAndRedraw()
        Using frm As frmMain = Start()
            ' Measured at the default 3D settings, so the drop shadow's extent can be compared
            ' with it.
            frm.mnuWatermarkApplyWatermark.PerformClick()
            Dim box3D As Rectangle = Changed(frm.picOriginal.Image, frm.picNew.Image)

            ' Choosing Drop Shadow moves both alpha bars and their labels, then redraws without
            ' another apply click.
            frm.radDropShadow.PerformClick()
            Assert.Equal({200, 15}, {frm.HSWatermarkAlpha.Value, frm.HSShadowAlpha.Value})
            Assert.Equal({"200", "15"}, {frm.lblWatermarkAlphaValue.Text, frm.lblShadowAlphaValue.Text})
            'The five shadow passes reach 7 pixels past the text, 5 further than the 3D shadow
            Assert.Equal(box3D.Right + 5, Changed(frm.picOriginal.Image, frm.picNew.Image).Right)

            frm.rad3D.PerformClick()
            Assert.Equal({55, 55}, {frm.HSWatermarkAlpha.Value, frm.HSShadowAlpha.Value})
            Assert.Equal({"55", "55"}, {frm.lblWatermarkAlphaValue.Text, frm.lblShadowAlphaValue.Text})
            ' Back in 3D, the alphas return to 55 and the drawing covers exactly the first box
            ' again.
            Assert.Equal(box3D, Changed(frm.picOriginal.Image, frm.picNew.Image))
        End Using
    End Sub

    <Fact>
    Public Sub PositionScrollBars_MoveTheText()
        Using frm As frmMain = Start()
            frm.txtInput.Text = "XY"
            frm.mnuWatermarkApplyWatermark.PerformClick()
            Dim atZero As Rectangle = Changed(frm.picOriginal.Image, frm.picNew.Image)

            Scroll(frm.HSXValue, 40)
            Scroll(frm.HSYValue, 30)
            Assert.Equal({"40", "30"}, {frm.lblXLocation.Text, frm.lblYLocation.Text})
            Dim moved As Rectangle = Changed(frm.picOriginal.Image, frm.picNew.Image)
            ' Scrolling to 40 and 30 redraws the text shifted by exactly those amounts at the same
            ' size, so the position values are pixel offsets.
            Assert.Equal(New Point(atZero.X + 40, atZero.Y + 30), moved.Location)
            Assert.Equal(atZero.Size, moved.Size)
        End Using
    End Sub

    <Fact>
    Public Sub BrightnessScrollBars_ChangeTheTextAndShadowAlpha()
        Using frm As frmMain = Start()
            frm.mnuWatermarkApplyWatermark.PerformClick()
            ' The red channel before any change, at the default alpha of 55 for both text and
            ' shadow.
            Dim reds As List(Of Integer) = Pixels(frm.picNew.Image).Select(Function(c) CInt(c.R)).ToList()

            Scroll(frm.HSWatermarkAlpha, 200)
            Assert.Equal("200", frm.lblWatermarkAlphaValue.Text)
            ' With the text's alpha at 200 the white text shows more strongly, so the brightest
            ' red rises by more than 50.
            Assert.True(Pixels(frm.picNew.Image).Max(Function(c) c.R) > reds.Max() + 50)

            Scroll(frm.HSShadowAlpha, 200)
            Assert.Equal("200", frm.lblShadowAlphaValue.Text)
            ' A stronger shadow alpha darkens the black shadow, so the darkest red falls by more
            ' than 20.
            Assert.True(Pixels(frm.picNew.Image).Min(Function(c) c.R) < reds.Min() - 20)
        End Using
    End Sub

    <Fact>
    Public Sub ColourDialogs_ColourTheTextAndTheShadow()
        Using frm As frmMain = Start()
            ' The Using disposes the answering timer once the dialog has closed and Click has
            ' returned.
            Using ChooseColour(Color.Red)
                Click(frm, frm.tbrWatermarkColor)
            End Using
            Assert.Equal(Color.Red.ToArgb(), frm.lblFont.ForeColor.ToArgb())
            ' No apply came first, so picNew is drawn by the colour choice itself. A pixel with
            ' high red and low green shows the red text.
            Assert.Contains(Pixels(frm.picNew.Image), Function(c) c.R > 100 AndAlso c.G < 100)

            Using ChooseColour(Color.Blue)
                Click(frm, frm.tbrShadowColor)
            End Using
            Assert.Equal(Color.Blue.ToArgb(), frm.lblFont.BackColor.ToArgb())
            ' A strongly blue, low-red pixel shows the shadow now drawn in blue.
            Assert.Contains(Pixels(frm.picNew.Image), Function(c) c.B > 170 AndAlso c.R < 60)
        End Using
    End Sub

    <Fact>
    Public Sub FontDialog_SetsTheTextFont()
        Using frm As frmMain = Start()
            frm.mnuWatermarkApplyWatermark.PerformClick()
            Dim small As Rectangle = Changed(frm.picOriginal.Image, frm.picNew.Image)

            ' The dialog's first text box takes the size, typed through Type so the dialog accepts
            ' the text.
            Using Answer("DialogForm", Sub(d)
                                           Type(d.Controls.OfType(Of TextBox)().First(), "36")
                                           Press(d, "OK")
                                       End Sub)
                Click(frm, frm.tbrFont)
            End Using
            Assert.Equal(36, frm.lblFont.Font.Size)
            ' 36 against 26 points is about 1.38 times taller, so the drawn area must grow by more
            ' than 1.3.
            Assert.True(Changed(frm.picOriginal.Image, frm.picNew.Image).Height > small.Height * 1.3)
        End Using
    End Sub

    <Fact>
    Public Sub LoadImage_ShowsThePictureAndItsValues_OrTheMessageForAFileThatIsNoImage()
        Using frm As frmMain = Start()
            LoadPicture(frm, "red.png", Color.Red, Imaging.ImageFormat.Png)
            ' The bottom-right pixel, (49,39), confirms the whole 50 x 40 file loaded.
            Assert.Equal(Color.Red.ToArgb(), CType(frm.picOriginal.Image, Bitmap).GetPixel(49, 39).ToArgb())
            Assert.Equal({"Size: 50 x 40", "Color Depth: 32 bpp"}, {frm.pnlSize.Text, frm.pnlColorDepth.Text})

            Dim text As String = IO.Path.Combine(folder, "notes.txt")
            IO.File.WriteAllText(text, "not a picture")
            Using ChooseFile(text, "Open")
                Assert.Equal("There was a problem with this task. Please make sure you are opening an image file.", Message(Sub() Click(frm, frm.tbrLoad)))
            End Using
            ' The failed load leaves the picture loaded before in place.
            Assert.Equal(New Size(50, 40), frm.picOriginal.Image.Size)
        End Using
    End Sub

    <Fact>
    Public Sub SaveImage_WritesEachFormatInAnyCase_OrTheMessageForNothingDrawnOrAnotherFormat()
        Using frm As frmMain = Start()
            Dim none As String = IO.Path.Combine(folder, "none.png")
            Using ChooseFile(none, "Save")
                Assert.Equal("There was a problem with this task. Please make sure you have something to save.", Message(Sub() frm.mnuFileSaveImage.PerformClick()))
            End Using
            ' With nothing drawn, the save stops at the message and writes no file.
            Assert.False(IO.File.Exists(none))

            frm.mnuWatermarkApplyWatermark.PerformClick()
            ' Each extension must give a file in its own format; the uppercase PNG checks that the
            ' extension's case does not matter.
            Dim formats As New Dictionary(Of String, Imaging.ImageFormat) From {
                {"jpg", Imaging.ImageFormat.Jpeg}, {"bmp", Imaging.ImageFormat.Bmp},
                {"tiff", Imaging.ImageFormat.Tiff}, {"png", Imaging.ImageFormat.Png}, {"PNG", Imaging.ImageFormat.Png}}
            For Each format As KeyValuePair(Of String, Imaging.ImageFormat) In formats
                Dim path As String = IO.Path.Combine(folder, "saved." & format.Key)
                Using ChooseFile(path, "Save")
                    Click(frm, frm.tbrSave)
                End Using
                Using saved As Image = Image.FromFile(path)
                    ' Comparing Guids checks the file's real encoding, whatever its extension
                    ' says.
                    Assert.Equal(format.Value.Guid, saved.RawFormat.Guid)
                    Assert.Equal(frm.picNew.Image.Size, saved.Size)
                End Using
            Next

            Dim gif As String = IO.Path.Combine(folder, "saved.gif")
            Using ChooseFile(gif, "Save")
                ' GIF is not among the four accepted formats, so the save is refused with this
                ' message and no file appears.
                Assert.Equal("There was a problem with this task. Please save the image as a JPG, BMP, TIFF or PNG file.", Message(Sub() Click(frm, frm.tbrSave)))
            End Using
            Assert.False(IO.File.Exists(gif))
        End Using
    End Sub

    <Fact>
    Public Sub CopyToClipboard_ShowsTheMessageForTwoSeconds_OrTheMessageWhenNothingIsDrawn()
        Using frm As frmMain = Start()
            ' Before anything is drawn, picNew holds nothing to copy.
            Assert.Equal("There was a problem with this task. Please make sure you have something to copy.", Message(Sub() frm.mnuEditCopytoClipboard.PerformClick()))

            frm.mnuWatermarkApplyWatermark.PerformClick()
            Click(frm, frm.tbrCopy)
            Assert.Equal("Image copied to clipboard", frm.lblMessage.Text)
            Dim shown As Stopwatch = Stopwatch.StartNew()
            ' DoEvents pumps messages so whatever clears the label on the UI thread can run; the
            ' 5-second cap keeps the loop from spinning forever if it never clears.
            While frm.lblMessage.Text <> "" AndAlso shown.ElapsedMilliseconds < 5000
                Application.DoEvents()
            End While
            ' The message must stay about two seconds, cleared no sooner than 1.5 and no later
            ' than 3.
            Assert.InRange(shown.ElapsedMilliseconds, 1500, 3000)
        End Using
    End Sub

    <Fact>
    Public Sub DefaultSettings_PutEverythingBack_FromMenuAndToolbar()
        Using frm As frmMain = Start()
            ' The same changes and checks run once for the menu item and once for the toolbar
            ' button.
            For Each reset As Action In {Sub() frm.mnuEditDefaultSettings.PerformClick(), Sub() Click(frm, frm.tbrDefaultSettings)}
                frm.picOriginal.Image = New Bitmap(100, 80)
                ' Each setting is moved away from its default first, so the checks below prove the
                ' reset put it back.
                frm.picOriginal.Left = 12
                frm.radDropShadow.PerformClick()
                Scroll(frm.HSXValue, 20)
                Scroll(frm.HSYValue, 10)
                frm.lblFont.ForeColor = Color.Red
                frm.lblFont.Font = New Font(frm.lblFont.Font.FontFamily, 40)

                reset()
                Assert.Equal(New Size(320, 240), frm.picOriginal.Image.Size)
                Assert.Equal("Size: 320 x 240", frm.pnlSize.Text)
                Assert.Equal(Point.Empty, frm.picOriginal.Location)
                Assert.Equal({0, 0, 55, 55}, {frm.HSXValue.Value, frm.HSYValue.Value, frm.HSWatermarkAlpha.Value, frm.HSShadowAlpha.Value})
                Assert.Equal({"0", "0", "55", "55"}, {frm.lblXLocation.Text, frm.lblYLocation.Text, frm.lblWatermarkAlphaValue.Text, frm.lblShadowAlphaValue.Text})
                Assert.True(frm.rad3D.Checked)
                Assert.Equal({Color.White, Color.Black}, {frm.lblFont.ForeColor, frm.lblFont.BackColor})
                Assert.Equal(26, frm.lblFont.Font.Size)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Pictures_FollowTheMouseWhileDragged()
        Using frm As frmMain = Start()
            For Each pic As PictureBox In {frm.picOriginal, frm.picNew}
                ' The events are raised straight through the box's On... methods, so the handler
                ' gets exactly these coordinates, relative to the point pressed. A down at (10,10)
                ' and a move to (14,13) shift the box from (0,0) to (4,3).
                Raise(pic, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
                Raise(pic, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 14, 13, 0))
                Assert.Equal(New Point(4, 3), pic.Location)

                'Released outside the box, a move with no button pressed still moves, then ends the drag
                Raise(pic, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 12, 10, 0))
                Raise(pic, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 30, 30, 0))
                ' The buttonless move to (12,10) shifts the box by (2,0) to (6,3). The move to
                ' (30,30) after it changes nothing, so the drag has ended.
                Assert.Equal(New Point(6, 3), pic.Location)

                'Released inside it, the drag ends at once
                Raise(pic, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
                Raise(pic, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
                Raise(pic, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 30, 30, 0))
                Assert.Equal(New Point(6, 3), pic.Location)

                'Leaving the box ends the drag too
                Raise(pic, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
                Raise(pic, "OnMouseLeave", EventArgs.Empty)
                Raise(pic, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 30, 30, 0))
                Assert.Equal(New Point(6, 3), pic.Location)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub About_OpensWithNameAndVersion_ClosesOnOK_AndOpensAgain()
        Using frm As frmMain = Start()
            ' The second pass shows the box still opens after OK has closed it.
            For i As Integer = 1 To 2
                Dim shown As String = Nothing
                Using Answer("frmAbout", Sub(about)
                                             shown = about.Text & ": " & CType(about, frmAbout).lblTitle.Text
                                             CType(about, frmAbout).btnOK.PerformClick()
                                         End Sub)
                    frm.mnuAbout.PerformClick()
                End Using
                ' The window title and the title label, recorded from inside the dialog before OK
                ' was pressed.
                Assert.Equal("About: ImageXYZ v1.0.1", shown)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Exit_ClosesTheWindow()
        ' No Using here, because exiting must dispose the form itself.
        Dim frm As frmMain = Start()
        frm.mnuFileExit.PerformClick()
        Assert.True(frm.IsDisposed)
    End Sub

    'Saves a 50 x 40 picture of one colour in the folder and opens it with File > Load Image
    Private Sub LoadPicture(ByVal frm As frmMain, ByVal name As String, ByVal colour As Color, ByVal format As Imaging.ImageFormat)
        Dim path As String = IO.Path.Combine(folder, name)
        Using bmp As New Bitmap(50, 40)
            ' Clearing with one colour makes every pixel that colour, so any pixel checked after
            ' loading can be compared with it.
            Graphics.FromImage(bmp).Clear(colour)
            bmp.Save(path, format)
        End Using
        Using ChooseFile(path, "Open")
            frm.mnuFileLoadImage.PerformClick()
        End Using
    End Sub

    'Answers the next colour dialog with the colour's red, green and blue
    Private Function ChooseColour(ByVal colour As Color) As Timer
        ' Returns the answering timer, which the caller disposes in a Using around the click that
        ' opens the dialog.
        Return Answer("DialogForm", Sub(d)
                                        Dim boxes As List(Of TextBox) = d.Controls.OfType(Of TextBox)().ToList()
                                        Type(boxes(3), colour.R.ToString())
                                        Type(boxes(4), colour.G.ToString())
                                        Type(boxes(5), colour.B.ToString())
                                        Press(d, "OK")
                                    End Sub)
    End Function

End Class
