''' <summary>
''' Drives frmMain as a user would. A modal dialog is answered from a timer that ticks inside its
''' modal loop; toolbar, scroll and mouse events go through the controls' own On... raisers.
''' </summary>
Friend Module Ui

    Friend Function Start() As frmMain
        Dim frm As New frmMain
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    'Calls answer with the first open form of the given type name; dispose the timer afterwards
    Friend Function Answer(ByVal kind As String, ByVal reply As Action(Of Form)) As Timer
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim found As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = kind)
                               If found Is Nothing Then Return
                               t.Stop()
                               reply(found)
                           End Sub
        t.Start()
        Return t
    End Function

    Friend Sub Press(ByVal dialog As Form, ByVal text As String)
        dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = text).PerformClick()
    End Sub

    'A key press first, so that Mono's colour and font dialogs take the typed text
    Friend Sub Type(ByVal box As TextBox, ByVal text As String)
        Raise(box, "OnKeyPress", New KeyPressEventArgs(text(0)))
        box.Text = text
    End Sub

    'Types a path into the next Open or Save dialog's file name box and presses its button
    Friend Function ChooseFile(ByVal path As String, ByVal button As String) As Timer
        Return Answer("DialogForm", Sub(d)
                                        d.Controls.OfType(Of ComboBox)().ElementAt(1).Text = path
                                        Press(d, button)
                                    End Sub)
    End Function

    'The text of the message box that act shows, answered with OK; Nothing if none shows
    Friend Function Message(ByVal act As Action) As String
        Dim text As String = Nothing
        Using t As Timer = Answer("MessageBoxForm", Sub(m)
                                                        text = CStr(m.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(m))
                                                        Press(m, "OK")
                                                    End Sub)
            act()
        End Using
        Return text
    End Function

    Friend Sub Raise(ByVal target As Object, ByVal raiser As String, ByVal e As EventArgs)
        target.GetType().GetMethod(raiser, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, New Object() {e})
    End Sub

    Friend Sub Click(ByVal frm As frmMain, ByVal button As ToolBarButton)
        Raise(frm.ToolBar1, "OnButtonClick", New ToolBarButtonClickEventArgs(button))
    End Sub

    Friend Sub Scroll(ByVal bar As HScrollBar, ByVal value As Integer)
        bar.Value = value
        Raise(bar, "OnScroll", New ScrollEventArgs(ScrollEventType.ThumbPosition, value))
    End Sub

    'The smallest rectangle holding every pixel in which the two pictures differ
    Friend Function Changed(ByVal a As Image, ByVal b As Image) As Rectangle
        Dim x As New Bitmap(a), y As New Bitmap(b), box As Rectangle = Rectangle.Empty
        For j As Integer = 0 To x.Height - 1
            For i As Integer = 0 To x.Width - 1
                If x.GetPixel(i, j) <> y.GetPixel(i, j) Then box = If(box.IsEmpty, New Rectangle(i, j, 1, 1), Rectangle.Union(box, New Rectangle(i, j, 1, 1)))
            Next
        Next
        Return box
    End Function

    Friend Function Pixels(ByVal pic As Image) As List(Of Color)
        Dim bmp As New Bitmap(pic), all As New List(Of Color)
        For j As Integer = 0 To bmp.Height - 1
            For i As Integer = 0 To bmp.Width - 1
                all.Add(bmp.GetPixel(i, j))
            Next
        Next
        Return all
    End Function

End Module
