Imports System.IO
Imports System.Drawing.Imaging

''' <summary>
''' Main window. picOriginal holds the source image and picNew the watermarked copy. The text
''' position, the two alphas and the hidden lblFont settings drive every redraw.
''' </summary>
Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Variables used to position the watermark
    Dim X As Integer
    Dim Y As Integer

    'Variables used to determine the alpha values (color level) for the watermark and its shadow
    Dim WAlpha As Integer
    ''' <summary>
    ''' Both alphas feed Color.FromArgb, which accepts 0 to 255. The alpha scroll bars have Maximum
    ''' 259 and LargeChange 5. A user can only scroll to Maximum - LargeChange + 1, so the top value
    ''' is 259 - 5 + 1 = 255.
    ''' </summary>
    Dim SAlpha As Integer

    'Variable representing the image after a filter is applied, used to undo the filter
    Public undoImage As Image

#Region "Declarations"
    ''' <summary>
    ''' One flag serves the drag handlers of both picture boxes.
    ''' </summary>
    Dim blnMoving As Boolean = False
    ''' <summary>
    ''' Mouse-down point, in the grabbed box's own client coordinates.
    ''' </summary>
    Dim X1 As Long
    Dim Y1 As Long
    ''' <summary>
    ''' Set by Apply_Watermark, cleared by Default_Settings and read by Copy_Image. It is the same
    ''' Bitmap object that picNew shows.
    ''' </summary>
    Dim bmpCopy As Bitmap
    ''' <summary>
    ''' Created once with this form and reused by each About click.
    ''' </summary>
    Dim frmAbout As New frmAbout
#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Load default settings
        Default_Settings()

        'Load the demo picture
        Dim bitNewImage As Bitmap
        ' The manifest name is the root namespace plus the file name, so renaming either breaks
        ' the lookup. GetManifestResourceStream returns Nothing for an unknown name. The stream is
        ' left open because a Bitmap built from a stream needs it for the image's lifetime.
        Dim strImageName As String = "ImageXYZ.demo.bmp"
        Dim stmImage As Stream = Me.GetType().Assembly.GetManifestResourceStream(strImageName)
        'Create a new image from the stream
        bitNewImage = New Bitmap(stmImage)
        Me.picOriginal.Image = bitNewImage

        Try
            'Display the original image values
            pnlSize.Text = "Size: " & picOriginal.Image.Width & " x " & picOriginal.Image.Height
            ' Bits per pixel of the format, e.g. 24 for Format24bppRgb.
            pnlColorDepth.Text = "Color Depth: " & Image.GetPixelFormatSize(Me.picOriginal.Image.PixelFormat) & " bpp"
            ' CInt rounds the DPI to a whole number, e.g. 96.012 shows as 96.
            pnlImageRes.Text = "Image Resolution: " & CInt(picOriginal.Image.HorizontalResolution) & " x " & CInt(picOriginal.Image.VerticalResolution)
        Catch
            MessageBox.Show("There was a problem with this task.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
        End Try

    End Sub

    ''' <summary>
    ''' Redraws the watermark from scratch. The hidden lblFont holds the settings: Font is the text
    ''' font, ForeColor the text colour and BackColor the shadow colour. Callers ignore the return
    ''' value.
    ''' </summary>
    Private Function Apply_Watermark() As Control

        ' Working on a clone means every call starts from the clean original, so moving the text
        ' or changing colours never stacks earlier watermarks. picOriginal.Image is never drawn
        ' on.
        Try

            'Add a new bitmap variable and set it to be equal to the image on the picture box
            ' A palette picture (GIF) can't take a Graphics, so it is drawn on a full colour copy.
            Dim bmp As Bitmap = If((Me.picOriginal.Image.PixelFormat And PixelFormat.Indexed) = 0, CType(Me.picOriginal.Image.Clone, Bitmap), New Bitmap(Me.picOriginal.Image))

            'Create a new graphic form the bmp
            Dim g As Graphics = Graphics.FromImage(bmp)

            'Check for the drop shadow option
            If radDropShadow.Checked = True Then
                'Draw the shadow of the string 
                Dim sShadow3 As New SolidBrush(Color.FromArgb(SAlpha, lblFont.BackColor))
                ' Five shadow passes at offsets 2, 4, 5, 6 and 7 are drawn before the text, so the
                ' text lands on top. Where all five overlap, a shadow alpha of 15 builds up to
                ' about 1 - (1 - 15/255)^5, roughly 26% coverage, against about 6% for a single
                ' pass.
                g.DrawString(txtInput.Text, lblFont.Font, sShadow3, X + 2, Y + 2)
                Dim sShadow4 As New SolidBrush(Color.FromArgb(SAlpha, lblFont.BackColor))
                g.DrawString(txtInput.Text, lblFont.Font, sShadow4, X + 4, Y + 4)
                Dim sShadow5 As New SolidBrush(Color.FromArgb(SAlpha, lblFont.BackColor))
                g.DrawString(txtInput.Text, lblFont.Font, sShadow5, X + 5, Y + 5)
                Dim sShadow6 As New SolidBrush(Color.FromArgb(SAlpha, lblFont.BackColor))
                g.DrawString(txtInput.Text, lblFont.Font, sShadow6, X + 6, Y + 6)
                Dim sShadow7 As New SolidBrush(Color.FromArgb(SAlpha, lblFont.BackColor))
                g.DrawString(txtInput.Text, lblFont.Font, sShadow7, X + 7, Y + 7)
                'Draw the string 
                Dim sBrush As New SolidBrush(Color.FromArgb(WAlpha, lblFont.ForeColor))
                g.DrawString(txtInput.Text, lblFont.Font, sBrush, X, Y)
                sShadow3.Dispose() : sShadow4.Dispose() : sShadow5.Dispose() : sShadow6.Dispose() : sShadow7.Dispose() : sBrush.Dispose()
            Else
                ' In 3D mode the text is drawn first and the single shadow pass at +2 goes over
                ' it. Swapping these two calls changes which layer shows on top.
                Dim sBrush As New SolidBrush(Color.FromArgb(WAlpha, lblFont.ForeColor))
                g.DrawString(txtInput.Text, lblFont.Font, sBrush, X, Y)
                'Draw the shadow of the string
                Dim sShadow2 As New SolidBrush(Color.FromArgb(SAlpha, lblFont.BackColor))
                g.DrawString(txtInput.Text, lblFont.Font, sShadow2, X + 2, Y + 2)
                sBrush.Dispose() : sShadow2.Dispose()
            End If

            'Display the watermark
            picNew.Image = bmp

            'Keep a copy for the clipboard, releasing the last one
            If Not bmpCopy Is Nothing Then bmpCopy.Dispose()
            bmpCopy = bmp

            ' for disposing off the Graphics object   
            g.Dispose()
        Catch
            MessageBox.Show("There was a problem with this task. Please make sure this is a valid image file.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
        End Try

    End Function

    Private Function Save_Image() As Control

        Try
            'Create the save file dialog 
            Dim dlgSave As New SaveFileDialog

            'Sets the title of the dialog form
            dlgSave.Title = "Type in the filename and select the format you want to save the image as."

            dlgSave.Filter = "JPG - Jpeg Image|*.jpg|BMP - Bitmap Image|*.bmp|TIFF - Tiff Image|*.tiff|PNG - Portable Network graphic|*.png"

            'Show the save file dialog
            If dlgSave.ShowDialog = DialogResult.OK Then
                ' The format comes from the file name's ending, in any case. A name matching none of
                ' the four endings writes no file and shows a message.
                If dlgSave.FileName.EndsWith("bmp", StringComparison.OrdinalIgnoreCase) Then
                    ' picNew.Image is Nothing until a watermark has been applied. The resulting
                    ' exception lands in the Catch below.
                    picNew.Image.Save(dlgSave.FileName, System.Drawing.Imaging.ImageFormat.Bmp)
                ElseIf dlgSave.FileName.EndsWith("tiff", StringComparison.OrdinalIgnoreCase) Then
                    picNew.Image.Save(dlgSave.FileName, System.Drawing.Imaging.ImageFormat.Tiff)
                ElseIf dlgSave.FileName.EndsWith("jpg", StringComparison.OrdinalIgnoreCase) Then
                    picNew.Image.Save(dlgSave.FileName, System.Drawing.Imaging.ImageFormat.Jpeg)
                ElseIf dlgSave.FileName.EndsWith("png", StringComparison.OrdinalIgnoreCase) Then
                    picNew.Image.Save(dlgSave.FileName, System.Drawing.Imaging.ImageFormat.Png)
                Else
                    MessageBox.Show("There was a problem with this task. Please save the image as a JPG, BMP, TIFF or PNG file.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If

        Catch
            MessageBox.Show("There was a problem with this task. Please make sure you have something to save.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtInput.Focus()
        Finally
        End Try

    End Function

    Private Function Load_Image() As Control

        Try
            'Load the New Image
            Dim dlgOpen As New OpenFileDialog

            'Sets the title of the dialog form
            dlgOpen.Title = "Open BMP file"

            dlgOpen.Filter = "(*.*) All files|*.*|JPG - Jpeg Image|*.jpg|GIF - Gif Image|*.gif|BMP - Bitmap Image|*.bmp|TIFF - Tiff Image|*.tiff|PNG - Portable Network graphic|*.png"
            If dlgOpen.ShowDialog = DialogResult.OK Then
                ' Image.FromFile keeps the file open until the image is disposed, so the previous
                ' picture is disposed once the new one shows. A file that loads as a Metafile
                ' rather than a Bitmap fails the CType and falls to the outer Catch.
                Dim bitNewImage As Bitmap = CType(Image.FromFile(dlgOpen.FileName), Bitmap)
                Dim imgOld As Image = Me.picOriginal.Image
                Me.picOriginal.Image = bitNewImage
                imgOld.Dispose()

            End If

            'Set scroll bar maximum to be dynamic based on the image size (for the original picbox)
            Me.HSXValue.Maximum = Me.picOriginal.Width
            ' This also runs when the dialog is cancelled. AutoSize makes the box match the image,
            ' and with LargeChange 5 the reachable value is Maximum - 4, e.g. 476 for a
            ' 480-pixel-high image.
            Me.HSYValue.Maximum = Me.picOriginal.Height

            'Display image properties

            Try
                'Display the original image values
                pnlSize.Text = "Size: " & picOriginal.Image.Width & " x " & picOriginal.Image.Height
                pnlColorDepth.Text = "Color Depth: " & Image.GetPixelFormatSize(Me.picOriginal.Image.PixelFormat) & " bpp"
                pnlImageRes.Text = "Image Resolution: " & CInt(picOriginal.Image.HorizontalResolution) & " x " & CInt(picOriginal.Image.VerticalResolution)
            Catch
                MessageBox.Show("There was a problem with this task.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Finally
            End Try

        Catch
            MessageBox.Show("There was a problem with this task. Please make sure you are opening an image file.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
        End Try

    End Function

    Private Function Watermark_Color() As Control


        Try

            ' dlgColor is shared with Shadow_Color, so it is preset on every call. The dialog
            ' result is not checked, but because .Color starts at the current colour, Cancel hands
            ' back that same colour and the watermark is only redrawn.
            With dlgColor
                'Set the dialogs color to be that of the labels
                .Color = lblFont.ForeColor

                'Open the dialog form
                .ShowDialog()

                'Label is set to the returned value from the dialog form
                lblFont.ForeColor = .Color

                'Apply the watermark
                Apply_Watermark()
            End With

        Catch
            MessageBox.Show("There was a problem with this task.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
        End Try

    End Function

    Private Function Shadow_Color() As Control


        Try

            ' Same pattern as Watermark_Color, but the shadow colour lives in lblFont.BackColor.
            With dlgColor
                'Set the dialogs color to be that of the labels
                .Color = lblFont.BackColor

                'Open the dialog form
                .ShowDialog()

                'Label is set to the returned value from the dialog form
                lblFont.BackColor = .Color

                Apply_Watermark()
            End With


        Catch
            MessageBox.Show("There was a problem with this task.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
        End Try

    End Function

    Private Function Select_Font() As Control


        Try

            With dlgFont1
                'Set the dialogs font and color to be that of the label
                .Font = lblFont.Font
                ' Only .Font is read back below. The text colour changes only through
                ' Watermark_Color.
                .Color = lblFont.ForeColor

                'Open the dialog form
                .ShowDialog()

                'Label is set to the returned value from the dialog form
                lblFont.Font = .Font

                'Apply the watermark
                Apply_Watermark()
            End With

        Catch
            MessageBox.Show("There was a problem with this task.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
        End Try

    End Function

    ''' <summary>
    ''' Scroll fires repeatedly while the thumb is dragged, and each call clones and redraws the
    ''' whole image. X is read before Maximum is switched to the width of picNew, the box showing
    ''' the result.
    ''' </summary>
    Private Sub HSXValue_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HSXValue.Scroll

        Try

            'Set the watermark x to equal the scroll value
            X = HSXValue.Value

            'Set the scroll bar maximum to be dynamic based on the image size (for the watermarked picbox)
            Me.HSXValue.Maximum = Me.picNew.Width

            lblXLocation.Text = HSXValue.Value.ToString

            'The apply watermark function is called to display the changes
            Apply_Watermark()


        Catch
            MessageBox.Show("There was a problem with this task.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally

        End Try

    End Sub

    Private Sub HSYValue_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HSYValue.Scroll

        Try
            'Set the watermark y to equal the scroll value
            Y = HSYValue.Value

            'Set the scroll bar maximum to be dynamic based on the image size (for the watermarked picbox)
            Me.HSYValue.Maximum = Me.picNew.Height

            lblYLocation.Text = HSYValue.Value.ToString

            'The apply watermark function is called to display the changes
            Apply_Watermark()

        Catch
            MessageBox.Show("There was a problem with this task.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
        End Try

    End Sub

    Private Sub HSWatermarkAlpha_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HSWatermarkAlpha.Scroll

        Try
            'Set the watermark alpha to the scroll bar value
            WAlpha = HSWatermarkAlpha.Value

            lblWatermarkAlphaValue.Text = WAlpha.ToString

            'The apply watermark function is called to display the changes
            Apply_Watermark()

        Catch
            MessageBox.Show("There was a problem with this task.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
        End Try

    End Sub

    Private Sub HSShadowAlpha_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HSShadowAlpha.Scroll

        Try
            'Set the shadow alpha to the scroll bar value
            SAlpha = HSShadowAlpha.Value

            lblShadowAlphaValue.Text = SAlpha.ToString

            'The apply watermark function is called to display the changes
            Apply_Watermark()


        Catch
            MessageBox.Show("There was a problem with this task.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
        End Try

    End Sub

#Region "picNew Picturebox (Right Pic) Events"

    'Mouse pointer
    Private Sub picNew_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picNew.MouseDown

        Try
            Me.picNew.Cursor = Cursors.Hand
            blnMoving = True
            X1 = e.X
            Y1 = e.Y
        Catch
            MessageBox.Show("There was a problem with this task.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
        End Try

    End Sub

    Private Sub picNew_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picNew.MouseMove

        Try
            If blnMoving = True Then
                With picNew
                    ' If the button was released outside the box, no MouseUp arrives here. A move
                    ' with no button pressed therefore ends the drag, though this event's offset
                    ' is still applied.
                    If e.Button = MouseButtons.None Then
                        .Cursor = Cursors.Arrow
                        blnMoving = False
                    End If
                    ' e.X and e.Y are relative to the box, which itself moves. Shifting it by the
                    ' distance from the grab point keeps that point under the cursor. Grabbed at
                    ' X1 = 10, a move reporting e.X = 14 adds 4 to Left, and the next event
                    ' reports about 10 again.
                    .Left = .Left + (e.X - X1)
                    .Top = .Top + (e.Y - Y1)
                End With
            End If
        Catch
            MessageBox.Show("There was a problem with this task.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
        End Try

    End Sub

    Private Sub picNew_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picNew.MouseLeave

        Try
            Me.picNew.Cursor = Cursors.Arrow
            blnMoving = False
        Catch
            MessageBox.Show("There was a problem with this task.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
        End Try

    End Sub

    Private Sub picNew_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picNew.MouseUp

        Try
            ' Releasing the button ends the drag.
            Me.picNew.Cursor = Cursors.Hand
            blnMoving = False
        Catch
            MessageBox.Show("There was a problem with this task.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
        End Try

    End Sub
#End Region

#Region "picOriginal Picturebox (Left Pic) Events"

    'Mouse pointer
    Private Sub picOriginal_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOriginal.MouseDown

        Try
            Me.picOriginal.Cursor = Cursors.Hand
            blnMoving = True
            X1 = e.X
            Y1 = e.Y
        Catch
            MessageBox.Show("There was a problem with this task.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
        End Try

    End Sub

    Private Sub picOriginal_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOriginal.MouseMove

        Try
            If blnMoving = True Then
                With picOriginal
                    If e.Button = MouseButtons.None Then
                        .Cursor = Cursors.Arrow
                        blnMoving = False
                    End If
                    .Left = .Left + (e.X - X1)
                    .Top = .Top + (e.Y - Y1)
                End With
            End If
        Catch
            MessageBox.Show("There was a problem with this task.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
        End Try

    End Sub

    Private Sub picOriginal_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picOriginal.MouseLeave

        Try
            Me.picOriginal.Cursor = Cursors.Arrow
            blnMoving = False
        Catch
            MessageBox.Show("There was a problem with this task.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
        End Try

    End Sub

    Private Sub picOriginal_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOriginal.MouseUp

        Try
            Me.picOriginal.Cursor = Cursors.Hand
            blnMoving = False
        Catch
            MessageBox.Show("There was a problem with this task.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
        End Try

    End Sub

#End Region

    Private Sub mnuFileExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExit.Click
        Me.Close()
    End Sub

    Private Sub mnuFileSaveImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileSaveImage.Click
        Save_Image()
    End Sub

    'Toolbar events
#Region "Toolbar Events"

    ''' <summary>
    ''' Separators count as buttons, so the index is the button's position in ToolBar1.Buttons.
    ''' Separator06 and Separator07 sit side by side, which puts Apply Watermark at 8, not 7. Adding
    ''' or removing any button in the designer shifts every case after it.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick

        Try

            'use a select case to perform the appropriate sub
            Select Case ToolBar1.Buttons.IndexOf(e.Button)

                Case 1
                    Save_Image()
                Case 3
                    Load_Image()
                Case 5
                    Copy_Image()
                Case 8
                    Apply_Watermark()
                Case 10
                    Watermark_Color()
                Case 12
                    Shadow_Color()
                Case 14
                    Default_Settings()
                Case 16
                    Select_Font()

            End Select

        Catch
            MessageBox.Show("There was a problem with this task.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
        End Try


    End Sub

    Private Function Copy_Image() As Control

        Try

            Dim dobj As DataObject

            ' bmpCopy is Nothing until a watermark has been applied. The exception lands in the
            ' Catch below.
            If bmpCopy Is Nothing Then Throw New ArgumentNullException("bmpCopy")
            dobj = New DataObject
            ' autoConvert True lets other programs request the bitmap in related formats.
            ' The clipboard gets its own copy, as the next redraw disposes bmpCopy.
            dobj.SetData(DataFormats.Bitmap, True, bmpCopy.Clone)
            ' copy True leaves the data on the clipboard after this program exits.
            Clipboard.SetDataObject(dobj, True)

            If tmrOne.Enabled = True Then
                ' A copy while the message shows starts its two seconds again.
                tmrOne.Enabled = False
                tmrOne.Enabled = True
            Else
                ' tmrOne ticks after 2000 ms and its handler clears the message, so the message
                ' shows for two seconds.
                tmrOne.Enabled = True
                With lblMessage
                    .Text = "Image copied to clipboard"
                    .BackColor = Color.Yellow
                End With
            End If

        Catch
            MessageBox.Show("There was a problem with this task. Please make sure you have something to copy.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
        End Try

    End Function

#End Region

    'Watermark menu events
#Region "Watermark Menu Events"

    Private Sub mnuWatermarkWatermarkColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWatermarkWatermarkColor.Click
        Watermark_Color()
    End Sub

    Private Sub mnuWatermarkShadowColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWatermarkShadowColor.Click
        Shadow_Color()
    End Sub

    Private Sub mnuWatermarkApplyWatermark_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWatermarkApplyWatermark.Click
        Apply_Watermark()
    End Sub

#End Region

    'Edit menu events
#Region "Edit Menu Events"

    Private Sub mnuEditCopytoClipboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditCopytoClipboard.Click
        Copy_Image()
    End Sub

    Private Sub mnuEditSelectFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditSelectFont.Click
        Select_Font()
    End Sub

#End Region

    'File menu events
#Region "File Menu Events"

    Private Sub mnuFileLoadImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileLoadImage.Click
        Load_Image()
    End Sub

#End Region

    ''' <summary>
    ''' Puts everything back to its startup state: demo image, text at 0,0, both alphas at 55, white
    ''' 26 pt text with a black shadow, and 3D mode.
    ''' </summary>
    Private Function Default_Settings() As Control

        Try

            'Load the demo picture as default
            Dim bitNewImage As Bitmap
            Dim strImageName As String = "ImageXYZ.demo.bmp"
            Dim dFont As Font
            Dim stmImage As Stream = Me.GetType().Assembly.GetManifestResourceStream(strImageName)
            'Create a new image from the stream
            bitNewImage = New Bitmap(stmImage)
            Me.picOriginal.Image = bitNewImage

            Try
                'Display the original image values
                pnlSize.Text = "Size: " & picOriginal.Image.Width & " x " & picOriginal.Image.Height
                pnlColorDepth.Text = "Color Depth: " & Image.GetPixelFormatSize(Me.picOriginal.Image.PixelFormat) & " bpp"
                pnlImageRes.Text = "Image Resolution: " & CInt(picOriginal.Image.HorizontalResolution) & " x " & CInt(picOriginal.Image.VerticalResolution)
            Catch
                MessageBox.Show("There was a problem with this task.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Finally
            End Try

            'Load default scroll bar values
            X = 0
            ' 0 is the scroll bar's Minimum. A Value outside Minimum to Maximum throws.
            HSXValue.Value = 0
            lblXLocation.Text = HSXValue.Value.ToString

            Y = 0
            HSYValue.Value = 0
            lblYLocation.Text = HSYValue.Value.ToString()

            HSWatermarkAlpha.Value = 55
            ' Setting Value in code does not raise the Scroll event, so WAlpha and the label must
            ' be set here as well or they keep their old values.
            WAlpha = HSWatermarkAlpha.Value
            lblWatermarkAlphaValue.Text = HSWatermarkAlpha.Value.ToString

            HSShadowAlpha.Value = 55
            SAlpha = HSShadowAlpha.Value
            lblShadowAlphaValue.Text = HSShadowAlpha.Value.ToString

            'Reset the picBoxes locations to be recentered 
            With picOriginal
                .Left = 0
                .Top = 0
            End With
            With picNew
                .Left = 0
                .Top = 0
                ' The previous watermarked result is released and dropped from view and from Copy_Image.
                .Image = Nothing
                If Not bmpCopy Is Nothing Then bmpCopy.Dispose()
                bmpCopy = Nothing
            End With

            'Default Font settings
            dFont = New Font("Microsoft Sans Serif", 26, FontStyle.Regular)
            With lblFont

                .Font = dFont
                .ForeColor = Color.White
                .BackColor = Color.Black

            End With

            ' Both radio buttons sit directly on the form, so checking rad3D unchecks
            ' radDropShadow. If drop shadow was on, its CheckedChanged handler runs, sets both
            ' alphas to 55 and calls Apply_Watermark, which fills picNew again right after it was
            ' cleared above. If 3D was already checked, no event fires and picNew stays empty.
            rad3D.Checked = True


        Catch
            MessageBox.Show("There was a problem with this task.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
        End Try

    End Function

    Private Sub MnuRotateRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRotateRight.Click
        Effects.RotateRight(Me)
    End Sub

    Private Sub mnuRotateLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRotateLeft.Click
        Effects.RotateLeft(Me)
    End Sub

    Private Sub mnuFlipHorizontally_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFlipHorizontally.Click
        Effects.FlipHorizontally(Me)
    End Sub

    Private Sub mnuFlipVertically_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFlipVertically.Click
        Effects.FlipVertically(Me)
    End Sub

    Private Sub MnuEmboss_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEmboss.Click
        Effects.Emboss(Me)
    End Sub

    Private Sub mnuSharpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSharpen.Click
        Effects.Sharpen(Me)
    End Sub

    Private Sub mnuSmooth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSmooth.Click
        Effects.Smooth(Me)
    End Sub

    Private Sub mnuDiffuse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDiffuse.Click
        Effects.Diffuse(Me)
    End Sub

    Private Sub mnuEditDefaultSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditDefaultSettings.Click
        Default_Settings()
    End Sub

    Private Sub mnuUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUndo.Click
        Effects.Undo(Me)
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        frmAbout.ShowDialog()
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both check and uncheck, so this one handler covers switching in
    ''' either direction. Drop shadow uses a light shadow alpha of 15 because its five passes stack.
    ''' 3D uses 55 for both.
    ''' </summary>
    Private Sub radDropShadow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radDropShadow.CheckedChanged

        'Set the values so that the drop shadow option looks good (if selected)
        If radDropShadow.Checked = True Then

            ' Value is set in code, so no Scroll event follows and WAlpha must be copied by hand.
            HSWatermarkAlpha.Value = 200
            WAlpha = HSWatermarkAlpha.Value
            lblWatermarkAlphaValue.Text = HSWatermarkAlpha.Value.ToString

            HSShadowAlpha.Value = 15
            SAlpha = HSShadowAlpha.Value
            lblShadowAlphaValue.Text = HSShadowAlpha.Value.ToString
        Else

            HSWatermarkAlpha.Value = 55
            WAlpha = HSWatermarkAlpha.Value
            lblWatermarkAlphaValue.Text = HSWatermarkAlpha.Value.ToString

            HSShadowAlpha.Value = 55
            SAlpha = HSShadowAlpha.Value
            lblShadowAlphaValue.Text = HSShadowAlpha.Value.ToString

        End If

        Apply_Watermark()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("http://www.zalrelin.com")
    End Sub

    Private Sub tmrOne_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrOne.Tick
        With lblMessage
            .Text = ""
            ' Color.Empty makes the label take its parent's background again.
            .BackColor = Color.Empty
        End With
        tmrOne.Enabled = False
    End Sub


    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        System.Diagnostics.Process.Start("http://www.zalrelin.com/imagexyz.htm")
    End Sub
End Class
