''' <summary>
''' The Image Options menu. Every effect works on picOriginal's image, keeps the old one in
''' frm.undoImage for one level of undo and enables mnuUndo. The watermark shows the effect from
''' the next redraw on.
''' </summary>
Module Effects

    Public Sub RotateLeft(ByVal frm As frmMain)
        Rotate_Flip(frm, RotateFlipType.Rotate270FlipNone)
    End Sub

    Public Sub RotateRight(ByVal frm As frmMain)
        Rotate_Flip(frm, RotateFlipType.Rotate90FlipNone)
    End Sub

    Public Sub FlipHorizontally(ByVal frm As frmMain)
        Rotate_Flip(frm, RotateFlipType.RotateNoneFlipX)
    End Sub

    Public Sub FlipVertically(ByVal frm As frmMain)
        Rotate_Flip(frm, RotateFlipType.RotateNoneFlipY)
    End Sub

    'Kernel rows (-1 -1 0), (-1 0 1), (0 1 1) plus 128, so flat areas turn mid-grey
    Public Sub Emboss(ByVal frm As frmMain)
        Convolve(frm, New Integer() {-1, -1, 0, -1, 0, 1, 0, 1, 1}, 1, 128)
    End Sub

    'Nine times the pixel less its eight neighbours
    Public Sub Sharpen(ByVal frm As frmMain)
        Convolve(frm, New Integer() {-1, -1, -1, -1, 9, -1, -1, -1, -1}, 1, 0)
    End Sub

    'The mean of the 3x3 neighbourhood
    Public Sub Smooth(ByVal frm As frmMain)
        Convolve(frm, New Integer() {1, 1, 1, 1, 1, 1, 1, 1, 1}, 9, 0)
    End Sub

    Public Sub Diffuse(ByVal frm As frmMain)

        Try
            Dim bmp As Bitmap = CType(frm.picOriginal.Image, Bitmap)
            Dim bmpNew As Bitmap = Blank_Result(bmp)
            Dim rnd As New Random

            'Each pixel takes the colour of a random pixel within two pixels of it
            For y As Integer = 0 To bmp.Height - 1
                For x As Integer = 0 To bmp.Width - 1
                    Dim nx As Integer = Clamp(x + rnd.Next(-2, 3), bmp.Width - 1)
                    Dim ny As Integer = Clamp(y + rnd.Next(-2, 3), bmp.Height - 1)
                    bmpNew.SetPixel(x, y, bmp.GetPixel(nx, ny))
                Next
            Next

            Show_Effect(frm, bmpNew)
        Catch
            MessageBox.Show("There was a problem with this task.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
        End Try

    End Sub

    Public Sub Undo(ByVal frm As frmMain)

        Try
            'Only one level: the image before the last effect
            frm.picOriginal.Image = frm.undoImage
            frm.mnuUndo.Enabled = False
        Catch
            MessageBox.Show("There was a problem with this task.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
        End Try

    End Sub

    Private Sub Rotate_Flip(ByVal frm As frmMain, ByVal type As RotateFlipType)

        Try
            Dim bmp As Bitmap = CType(frm.picOriginal.Image.Clone, Bitmap)
            bmp.RotateFlip(type)
            Show_Effect(frm, bmp)
        Catch
            MessageBox.Show("There was a problem with this task.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
        End Try

    End Sub

    ''' <summary>
    ''' Applies a 3x3 kernel, given row by row, to each colour channel: the sum is divided by
    ''' divisor, offset is added and the result clamped to 0..255. Edge pixels use their nearest
    ''' neighbours inside the picture.
    ''' </summary>
    Private Sub Convolve(ByVal frm As frmMain, ByVal kernel() As Integer, ByVal divisor As Integer, ByVal offset As Integer)

        Try
            Dim bmp As Bitmap = CType(frm.picOriginal.Image, Bitmap)
            Dim bmpNew As Bitmap = Blank_Result(bmp)

            For y As Integer = 0 To bmp.Height - 1
                For x As Integer = 0 To bmp.Width - 1
                    Dim r, g, b As Integer
                    r = 0 : g = 0 : b = 0
                    For k As Integer = 0 To 8
                        Dim c As Color = bmp.GetPixel(Clamp(x + k Mod 3 - 1, bmp.Width - 1), Clamp(y + k \ 3 - 1, bmp.Height - 1))
                        r += kernel(k) * c.R
                        g += kernel(k) * c.G
                        b += kernel(k) * c.B
                    Next
                    bmpNew.SetPixel(x, y, Color.FromArgb(bmp.GetPixel(x, y).A, Clamp(r \ divisor + offset, 255), Clamp(g \ divisor + offset, 255), Clamp(b \ divisor + offset, 255)))
                Next
            Next

            Show_Effect(frm, bmpNew)
        Catch
            MessageBox.Show("There was a problem with this task.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
        End Try

    End Sub

    'Keeps a value, or a pixel coordinate, between 0 and max
    Private Function Clamp(ByVal value As Integer, ByVal max As Integer) As Integer
        Return Math.Min(Math.Max(value, 0), max)
    End Function

    'A blank picture the size of bmp in its format. A palette picture (GIF) takes no SetPixel,
    'so its result is full colour
    Private Function Blank_Result(ByVal bmp As Bitmap) As Bitmap
        Return New Bitmap(bmp.Width, bmp.Height, If((bmp.PixelFormat And Imaging.PixelFormat.Indexed) = 0, bmp.PixelFormat, Imaging.PixelFormat.Format32bppArgb))
    End Function

    'Keep the old image for undo and show the new one
    Private Sub Show_Effect(ByVal frm As frmMain, ByVal bmp As Bitmap)
        frm.undoImage = frm.picOriginal.Image
        frm.picOriginal.Image = bmp
        frm.mnuUndo.Enabled = True
    End Sub

End Module
