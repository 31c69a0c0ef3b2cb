<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives Form1 as the program opens it: the default instance that My.Application shows,
''' made anew for each use.
''' </summary>
Friend Module FormDriver

    Public Const ZWNJ As Char = ChrW(8204)

    Public Function StartForm1() As Form1
        My.Forms.Form1 = Nothing
        Dim form As Form1 = My.Forms.Form1
        form.Show()
        Return form
    End Function

    ''' <summary>
    ''' Labels and the banner have no PerformClick, so the mouse and key events are raised through
    ''' the control's own On... method, as a real mouse or key does.
    ''' </summary>
    Public Sub Raise(ByVal control As Control, ByVal name As String, ByVal args As EventArgs)
        GetType(Control).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, New Object() {args})
    End Sub

    Public Function SoraniToLatin(ByVal text As String) As String
        Dim form As Form1 = StartForm1()
        form.textbox1.Text = text
        form.btnSorani2Latini.PerformClick()
        Return form.TextBox2.Text
    End Function

    Public Function LatinToSorani(ByVal text As String) As Form1
        Dim form As Form1 = StartForm1()
        form.rdoLatiniSorani.Checked = True
        form.rchLatini.Text = text
        form.btnSorani2Latini.PerformClick()
        Return form
    End Function

    ''' <summary>The positions in rchLatini whose colour is red.</summary>
    Public Function RedPositions(ByVal form As Form1) As String
        Dim red As String = ""
        For k As Integer = 0 To form.rchLatini.TextLength - 1
            form.rchLatini.Select(k, 1)
            If form.rchLatini.SelectionColor.ToArgb() = Color.Red.ToArgb() Then red &= k & " "
        Next
        Return red.Trim()
    End Function

End Module
