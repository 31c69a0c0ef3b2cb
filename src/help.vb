Public Class help

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Label2_Click hid the main window, and the program ends only when that window closes, so
    ''' closing help shows it again.
    ''' </summary>
    Private Sub help_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Form1.Show()
    End Sub

End Class
