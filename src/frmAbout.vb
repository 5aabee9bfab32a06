''' <summary>
''' About box. frmMain creates it once and shows it with ShowDialog on every Help > About click.
''' The OK button's DialogResult closes it, which only hides it, so it opens again next time.
''' </summary>
Public Class frmAbout

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

End Class
