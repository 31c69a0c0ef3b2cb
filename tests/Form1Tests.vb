''' <summary>
''' These tests drive Form1 through the FormDriver helpers. Each helper first clears My.Forms.Form1,
''' so every test gets a fresh default instance and no state carries over from an earlier test.
''' Conversions are started by clicking btnSorani2Latini in either direction. The tests then check
''' the converted text, which controls are visible, and the red marks on vowel pairs. Save runs
''' modal dialogs, so AcceptDialogs must be started before the click that opens them. Because the
''' tests share that single default instance, they rely on the assembly-wide setting that turns off
''' parallel test runs.
''' </summary>
Public Class Form1Tests

    <Fact>
    Public Sub StartOpensSoraniToLatinMode()
        Dim form As Form1 = StartForm1()
        Assert.True(form.textbox1.Visible And form.TextBox2.Visible And form.lblSL.Visible)
        Assert.False(form.rchLatini.Visible Or form.rchSorani.Visible Or form.btnSave.Visible)
    End Sub

    <Fact>
    Public Sub ConvertSoraniToLatin()
        ' The expected output has a leading space and a capital first letter. After a conversion,
        ' Save is shown and the convert button is hidden.
        Assert.Equal(" Min kiçim", SoraniToLatin("من کچم"))
        Dim form As Form1 = My.Forms.Form1
        Assert.True(form.btnSave.Visible)
        Assert.False(form.btnSorani2Latini.Visible)
    End Sub

    <Fact>
    Public Sub ConvertLatinToSoraniMarksVowelPairsRed()
        Dim form As Form1 = LatinToSorani("dua")
        Assert.Equal("دوا", form.rchSorani.Text)
        ' In "dua", the u and the a at positions 1 and 2 form a vowel pair, so both are coloured
        ' red.
        Assert.Equal("1 2", RedPositions(form))
    End Sub

    <Fact>
    Public Sub SwitchDirectionSwapsBoxesCaptionsAndPanel()
        Dim form As Form1 = StartForm1()
        form.rdoLatiniSorani.Checked = True
        Assert.True(form.rchLatini.Visible And form.rchSorani.Visible And form.lblLatSo.Visible And form.pnlPit.Visible)
        Assert.False(form.textbox1.Visible Or form.TextBox2.Visible Or form.lblSL.Visible)
        form.rdoSoraniLatini.Checked = True
        Assert.True(form.textbox1.Visible And form.TextBox2.Visible And form.lblSL.Visible)
        Assert.False(form.rchLatini.Visible Or form.rchSorani.Visible Or form.lblLatSo.Visible Or form.pnlPit.Visible)
    End Sub

    <Fact>
    Public Sub EditingTheInputShowsConvertAndHidesSave()
        SoraniToLatin("من")
        Dim form As Form1 = My.Forms.Form1
        ' Any key press in the input box counts as an edit. It brings back the convert button and
        ' hides Save.
        Raise(form.textbox1, "OnKeyPress", New KeyPressEventArgs("a"c))
        Assert.True(form.btnSorani2Latini.Visible)
        Assert.False(form.btnSave.Visible)

        form = LatinToSorani("min")
        ' In the Latin box, assigning Text with no key press is enough to reset the buttons.
        form.rchLatini.Text = "to"
        Assert.True(form.btnSorani2Latini.Visible)
        Assert.False(form.btnSave.Visible)
    End Sub

    <Fact>
    Public Sub SaveWritesTheConvertedTextAndTheNote()
        SoraniToLatin("من" & vbLf & "یار")
        Dim form As Form1 = My.Forms.Form1
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".txt")
        form.SaveFileDialog1.FileName = path
        ' The Save click does not return until its modal dialogs close. The timer ticks inside the
        ' dialog's own message loop, so it has to be running before the click.
        AcceptDialogs(1)
        form.btnSave.PerformClick()
        Dim saved As String = IO.File.ReadAllText(path)
        IO.File.Delete(path)
        ' Lines come out joined by CRLF, followed by a blank line and then the "´´´" block that
        ' holds the note.
        Assert.StartsWith(" Min" & vbCrLf & " Yar" & vbCrLf & vbCrLf & "´´´", saved)
        Assert.Contains("Please note that this is currently experimental", saved)
    End Sub

    <Fact>
    Public Sub SaveToADeniedPathShowsTheError()
        SoraniToLatin("من")
        Dim form As Form1 = My.Forms.Form1
        ' A new file can't be created under /proc, so the write fails after the save dialog is
        ' accepted. A message box is expected as the second modal window.
        form.SaveFileDialog1.FileName = "/proc/" & Guid.NewGuid().ToString() & ".txt"
        Dim accepted As List(Of String) = AcceptDialogs(2)
        form.btnSave.PerformClick()
        Assert.Equal(2, accepted.Count)
        Assert.Contains("MessageBox", accepted(1))
    End Sub

    ''' <summary>
    ''' Clicks the default button of each of the next count modal windows once it is open, and
    ''' lists their types.
    ''' </summary>
    Private Shared Function AcceptDialogs(ByVal count As Integer) As List(Of String)
        Dim accepted As New List(Of String)
        Dim timer As New Timer()
        timer.Interval = 200
        AddHandler timer.Tick, Sub()
                                   For Each open As Form In Application.OpenForms
                                       ' Only a modal window with a default button can be accepted
                                       ' this way. Other open forms, such as Form1 itself, are
                                       ' skipped.
                                       If open.Modal AndAlso open.AcceptButton IsNot Nothing Then
                                           accepted.Add(open.GetType().Name)
                                           ' The timer stops before the last click, so no further
                                           ' tick can look for a window that will never open.
                                           If accepted.Count = count Then timer.Stop()
                                           open.AcceptButton.PerformClick()
                                           ' At most one window is clicked per tick, so each
                                           ' dialog gets a separate 200 ms tick.
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()
        ' The list is returned while still empty. It fills as ticks fire and is read only after
        ' the click has returned.
        Return accepted
    End Function

    <Fact>
    Public Sub HelpHidesForm1UntilTheHelpWindowCloses()
        Dim form As Form1 = StartForm1()
        Raise(form.Label2, "OnClick", EventArgs.Empty)
        Assert.False(form.Visible)
        ' Single fails the test unless exactly one help window is open.
        Dim helpForm As help = Application.OpenForms.OfType(Of help)().Single()
        Assert.True(helpForm.Visible)
        helpForm.Close()
        Assert.True(form.Visible)
    End Sub

    <Fact>
    Public Sub CloseLabelClosesForm1()
        Dim form As Form1 = StartForm1()
        Raise(form.Label1, "OnClick", EventArgs.Empty)
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub DraggingTheBannerMovesTheForm()
        Dim form As Form1 = StartForm1()
        Raise(form.banner, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 30, 10, 0))
        Cursor.Position = New Point(500, 300)
        Raise(form.banner, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 31, 11, 0))
        ' The drag keeps the press offset (30, 10) under the cursor, so the new location is 500 −
        ' 30 = 470 and 300 − 10 = 290.
        Assert.Equal(New Point(470, 290), form.Location)
    End Sub

End Class
