''' <summary>
''' The Image Options menu on the real frmMain, with a small picture of known pixels in
''' picOriginal.
''' </summary>
Public Class EffectsTests

    'Red channel by row (10 20 30), (40 90 60), (70 80 95); green a flat 100
    Private Function Known() As Bitmap
        ' Pixels are filled row by row, with k Mod 3 as the column and k \ 3 as the row, so
        ' reds(4) = 90 is the centre pixel (1,1), whose 3x3 neighbourhood needs no clamping.
        Dim reds As Integer() = {10, 20, 30, 40, 90, 60, 70, 80, 95}
        Dim bmp As New Bitmap(3, 3, PixelFormat.Format24bppRgb)
        For k As Integer = 0 To 8
            bmp.SetPixel(k Mod 3, k \ 3, Color.FromArgb(reds(k), 100, 0))
        Next
        Return bmp
    End Function

    ''' <summary>
    ''' Every effect replaces picOriginal's image with a new bitmap, so this reads the result, not
    ''' the input.
    ''' </summary>
    Private Function Pixel(ByVal frm As frmMain, ByVal x As Integer, ByVal y As Integer) As Color
        Return CType(frm.picOriginal.Image, Bitmap).GetPixel(x, y)
    End Function

    ''' <summary>
    ''' On a 4 x 3 picture with red at the top-left, a quarter turn right gives 3 x 4 and carries
    ''' that corner to (2,0), and a quarter turn left carries it to (0,3). The flips keep the size
    ''' and mirror it to (3,0) or (0,2). Reusing wide on each pass works because the rotation acts
    ''' on a clone.
    ''' </summary>
    <Fact>
    Public Sub RotateAndFlip_MoveTheCornerPixelWhereItBelongs()
        Using frm As frmMain = Start()
            Dim wide As New Bitmap(4, 3, PixelFormat.Format24bppRgb)
            wide.SetPixel(0, 0, Color.Red)
            For Each item As Tuple(Of MenuItem, Size, Point) In {
                    Tuple.Create(frm.mnuRotateRight, New Size(3, 4), New Point(2, 0)),
                    Tuple.Create(frm.mnuRotateLeft, New Size(3, 4), New Point(0, 3)),
                    Tuple.Create(frm.mnuFlipHorizontally, New Size(4, 3), New Point(3, 0)),
                    Tuple.Create(frm.mnuFlipVertically, New Size(4, 3), New Point(0, 2))}
                frm.picOriginal.Image = wide
                item.Item1.PerformClick()
                Assert.Equal(item.Item2, frm.picOriginal.Image.Size)
                Assert.Equal(PixelFormat.Format24bppRgb, frm.picOriginal.Image.PixelFormat)
                Assert.Equal(Color.Red.ToArgb(), Pixel(frm, item.Item3.X, item.Item3.Y).ToArgb())
            Next
        End Using
    End Sub

    ''' <summary>
    ''' At the centre the red sum is 495, so Smooth gives 495 / 9 = 55. Sharpen gives 810 - 405 =
    ''' 405, clamped to 255, with green 900 - 800 = 100. At (0,0) the repeated edge pixels give 90 -
    ''' 240, clamped to 0, and at (2,2) 855 - 655 = 200. Emboss gives 293, clamped to 255, at the
    ''' centre and 120 + 128 = 248 at (0,0); its weights sum to zero, so flat green and blue both
    ''' become 128.
    ''' </summary>
    <Fact>
    Public Sub SmoothSharpenAndEmboss_GiveTheKernelsValues_ClampedAndUsingNeighboursInside()
        Using frm As frmMain = Start()
            frm.picOriginal.Image = Known()
            frm.mnuSmooth.PerformClick()
            Assert.Equal(Color.FromArgb(55, 100, 0), Pixel(frm, 1, 1))

            frm.picOriginal.Image = Known()
            frm.mnuSharpen.PerformClick()
            Assert.Equal({255, 0, 200}, {Pixel(frm, 1, 1).R, Pixel(frm, 0, 0).R, Pixel(frm, 2, 2).R})
            Assert.Equal(100, Pixel(frm, 1, 1).G)

            frm.picOriginal.Image = Known()
            frm.mnuEmboss.PerformClick()
            Assert.Equal({255, 248}, {Pixel(frm, 1, 1).R, Pixel(frm, 0, 0).R})
            Assert.Equal({128, 128}, {Pixel(frm, 1, 1).G, Pixel(frm, 1, 1).B})
            Assert.Equal(PixelFormat.Format24bppRgb, frm.picOriginal.Image.PixelFormat)
        End Using
    End Sub

    <Fact>
    Public Sub Diffuse_TakesEveryColourFromWithinTwoPixels()
        Using frm As frmMain = Start()
            Dim grid As New Bitmap(8, 8, PixelFormat.Format24bppRgb)
            For y As Integer = 0 To 7
                For x As Integer = 0 To 7
                    grid.SetPixel(x, y, Color.FromArgb(x * 30, y * 30, 0))
                Next
            Next
            frm.picOriginal.Image = grid
            frm.mnuDiffuse.PerformClick()
            Assert.Equal(New Size(8, 8), frm.picOriginal.Image.Size)
            For y As Integer = 0 To 7
                For x As Integer = 0 To 7
                    ' Red is 30 times the source column and green 30 times the source row, so
                    ' dividing by 30 recovers where each colour came from, which must be at most
                    ' two pixels away.
                    Assert.InRange(Pixel(frm, x, y).R \ 30 - x, -2, 2)
                    Assert.InRange(Pixel(frm, x, y).G \ 30 - y, -2, 2)
                Next
            Next
            Assert.False(Changed(grid, frm.picOriginal.Image).IsEmpty)
        End Using
    End Sub

    <Fact>
    Public Sub Undo_RestoresThePictureBeforeTheLastEffectAndDisablesItself()
        Using frm As frmMain = Start()
            Dim before As Bitmap = Known()
            frm.picOriginal.Image = before
            frm.mnuSmooth.PerformClick()
            Assert.True(frm.mnuUndo.Enabled)

            frm.mnuUndo.PerformClick()
            ' Same, not Equal: the effect kept the very image object it replaced, and Undo puts
            ' that object back.
            Assert.Same(before, frm.picOriginal.Image)
            Assert.False(frm.mnuUndo.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub SmoothAndDiffuse_OnAPalettePicture_GiveAFullColourResult()
        Using frm As frmMain = Start()
            For Each effect As MenuItem In {frm.mnuSmooth, frm.mnuDiffuse}
                Dim indexed As New Bitmap(4, 4, PixelFormat.Format8bppIndexed)
                frm.picOriginal.Image = indexed
                ' Message returns Nothing when no message box appears, so this shows the effect
                ' finished without reaching its error handler.
                Assert.Null(Message(Sub() effect.PerformClick()))
                Assert.Equal(PixelFormat.Format32bppArgb, frm.picOriginal.Image.PixelFormat)
                Assert.Equal(indexed.GetPixel(1, 1).ToArgb(), Pixel(frm, 1, 1).ToArgb())
                Assert.True(frm.mnuUndo.Enabled)
            Next
        End Using
    End Sub

End Class
