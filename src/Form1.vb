' Converts text between Sorani Kurdish in Arabic script and the Latin Kurdish alphabet inside one
' Windows Forms window. The constructor fills Hashtables that serve as letter maps and letter
' classes, and both conversions read from them. soraniBoLatini walks textbox1 one character at a
' time. Its look-ahead rules decide where to insert an i or use a word-start form, and it appends
' mapped pieces to TextBox2 before running FindAndReplace, Pack and capitalizeFirstChar.
' startConversion goes from rchLatini into rchSorani, using foreignLetters and flagging doubled
' vowels that printTheErrors colours red. btnSorani2Latini_Click picks the direction, resets
' shared flags and sets isSoraniLatini for save.
Imports System.Resources
Imports System.IO

Public Class Form1

    Private kurdishLanguage As System.Resources.ResourceManager = New System.Resources.ResourceManager("latin2Sorani.LocStrings", GetType(Form1).Module.Assembly)

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call

        Me.latinSoraniPits = New System.Collections.Hashtable()
        Me.sorani = New System.Collections.Hashtable()
        bContinue = True
        kurdishVowel = New System.Collections.Hashtable()
        errorsTwoVowels = New System.Collections.Hashtable()
        errorsTwoConstants = New System.Collections.Hashtable()
        _kurdishConstants = New System.Collections.Hashtable
        ' Among these five calls the order is free, because each one writes to different tables;
        ' they only have to follow the New calls above.
        latin2sorani()
        kurdishConstants()
        kurdish_Vowels()
        sorani2latin()
        constantsLetter()

    End Sub

#Region "my ini "
    Public Enum position As Integer
        before
        after
    End Enum

    ''' <summary>
    ''' Maps a Latin letter to Sorani text for startConversion. Keys that start with an underscore
    ''' are not input characters. They select a second spelling: the word-start vowel forms
    ''' beginning with ئ, or ڕ, ڵ, ح and غ for doubled Latin letters. "linebreak" is also such a
    ''' named key.
    ''' </summary>
    Private latinSoraniPits As System.Collections.Hashtable
    Private sorani As System.Collections.Hashtable
    ''' <summary>
    ''' Each detected vowel pair is stored with itself as both key and value, so a pair is kept only
    ''' once; printTheErrors reads the values. btnSorani2Latini_Click clears it before each
    ''' Latin-to-Sorani run.
    ''' </summary>
    Private errorsTwoVowels As System.Collections.Hashtable
    ''' <summary>
    ''' Holds doubled consonants found at a word start, with key and value both the two-letter
    ''' string. It is cleared together with errorsTwoVowels, and only the constantsOccured flag set
    ''' alongside it is read back.
    ''' </summary>
    Private errorsTwoConstants As System.Collections.Hashtable
    ''' <summary>
    ''' constantsOccured, vowelsOccured and starting_û decide in printTheErrors whether earlier
    ''' highlighting is wiped. btnSorani2Latini_Click resets all three before each Latin-to-Sorani
    ''' run.
    ''' </summary>
    Private constantsOccured As Boolean = False
    Private vowelsOccured As Boolean = False
    Private starting_û As Boolean = False
    ''' <summary>
    ''' Shared by startConversion and foreignLetters. True means the current Latin character has not
    ''' been written yet, so the fallback writer must still handle it. foreignLetters sets it False
    ''' when it consumes a letter pair.
    ''' </summary>
    Private bContinue As Boolean = False

    '***variables with initialization of Sorani partial characters
#Region "variables for sorani to latin"
    ''' <summary>
    ''' Maps Sorani to Latin for soraniBoLatini. Besides single letters it holds multi-character
    ''' keys (وو, ها, ئا, ئوو and the forms with ه plus ChrW(8204)) and named keys such as _y, _w,
    ''' _h, _ee and bre. The loop reads one character at a time, so it can never meet these keys in
    ''' the input; it only requests them by name.
    ''' </summary>
    Private SoraniLatiniPits As System.Collections.Hashtable
    Private kurdishVowel As System.Collections.Hashtable
    Private _kurdishConstants As System.Collections.Hashtable
    ''' <summary>
    ''' Sorani consonants, filled in constantsLetter. Only the keys are ever tested with Contains,
    ''' so the stored values play no part.
    ''' </summary>
    Private constants As System.Collections.Hashtable
    ''' <summary>
    ''' Punctuation after which a final ه is read as the vowel e rather than as h.
    ''' </summary>
    Private htPunctuation As System.Collections.Hashtable
    ''' <summary>
    ''' Sorani letters that can take an inserted i when two of them meet before a space, the end of
    ''' the text or a sentence mark. The end-of-word rule checks this table together with
    ''' soraniVowels.
    ''' </summary>
    Private htOnlyAlphabet As System.Collections.Hashtable
    ''' <summary>
    ''' Letters treated as vowels or vowel carriers. A pair involving one of them never gets an i
    ''' from the end-of-word rule.
    ''' </summary>
    Private soraniVowels As System.Collections.Hashtable
    ''' <summary>
    ''' Each htWithin table lists the letters that trigger a rule when they directly follow گ, ک, ب,
    ''' پ, خ or د respectively. soraniBoLatini then writes the first letter, an i and the second
    ''' letter, and skips the second letter. Only the keys are tested.
    ''' </summary>
    Private htWithinG As System.Collections.Hashtable
    Private htWithinK As System.Collections.Hashtable
    Private htWithinB As System.Collections.Hashtable
    Private htWithinp As System.Collections.Hashtable
    Private htWithinX As System.Collections.Hashtable
    Private htWithinD As System.Collections.Hashtable
    Private j As Integer = 0
    ''' <summary>
    ''' Set by btnSorani2Latini_Click for the chosen direction; save reads it to choose between
    ''' TextBox2 and rchSorani.
    ''' </summary>
    Private isSoraniLatini As Boolean
#End Region

#End Region

    Private Sub lblTranslate_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

    End Sub

#Region "Conversion methods from Sorani to Latini"
    '***this method converts from sorani to latini and is based on my own partial characters
    Private Sub soraniBoLatini()
        ' Each pass looks at oneCharater and up to three neighbours and tries the rules in a fixed
        ' order. bOccured is set once something was written, so the fallback at the end only
        ' writes the plain mapping for a character no rule handled. A rule that uses a neighbour
        ' advances i past it, and the For statement then adds one more.
        Dim aCharFromLeft As String
        TextBox2.Clear()
        Dim i As Integer
        Dim bCapitalLetters As Boolean = True
        ' strLen is taken before the double-space collapse below. When that collapse shortens the
        ' text, the final passes index past the end; Substring throws there and the outer Catch
        ' ends those passes without output.
        Dim strCopied As String = textbox1.Text.Trim
        Dim strLen As Integer = strCopied.Length
        Dim aCharFromRight As String
        Dim Right3 As String
        ' The box stays hidden while the many AppendText calls run, and is shown again after
        ' post-processing.
        TextBox2.Visible = False

        Dim bContinue As Boolean = False

        ' One Replace pass turns each pair of spaces into one, so four spaces become two. Pack
        ' later collapses whatever remains.
        strCopied = strCopied.Replace("  ", " ")

        ' The loop runs up to strLen inclusive; the pass at i = strLen throws at the first
        ' Substring and writes nothing.
        For i = 0 To strLen

            ' An exception inside a pass abandons the rest of it, so any output not yet appended
            ' for that character, including the fallback, is lost. The loop then continues with
            ' the next i.
            Try
                Dim bOccured As Boolean = False
                Dim oneCharater As String = strCopied.Substring(i, 1)

                Dim Cur As String = strCopied.Substring(i, 1)
                Dim Left1 As String = Nothing
                Dim Left2 As String = Nothing
                Dim Right1 As String = Nothing
                Dim Right2 As String = Nothing

                ' Out-of-range neighbours become Nothing instead of throwing: at i = 0 Left1 is
                ' Nothing, and near the end Right1 and Right2 are Nothing.
                Try
                    Left1 = strCopied.Substring(i - 1, 1)
                Catch e As Exception
                    Left1 = Nothing
                End Try

                Try
                    Right1 = strCopied.Substring(i + 1, 1)
                Catch e As Exception
                    Right1 = Nothing
                End Try

                Try
                    Right2 = strCopied.Substring(i + 2, 1)
                Catch e As Exception
                    Right2 = Nothing
                End Try

                ' Hamza is written with the same Latin form as ع, the apostrophe.
                If oneCharater.Equals("ء") Then
                    TextBox2.AppendText(SoraniLatiniPits.Item("ع"))
                    bOccured = True
                End If

                ' Example: گ followed by ل writes g, i and l, giving gil. i moves onto the ل so it
                ' is not written again.
                If oneCharater.Equals("گ") Then
                    If Not Right1 Is Nothing AndAlso htWithinG.Contains(Right1) Then
                        TextBox2.AppendText(SoraniLatiniPits.Item(oneCharater))
                        TextBox2.AppendText(SoraniLatiniPits.Item("i"))
                        TextBox2.AppendText(SoraniLatiniPits.Item(Right1))
                        i = i + 1
                        bOccured = True
                    End If
                End If

                ' Both the Kurdish and the Arabic form of k are accepted; each maps to k in
                ' SoraniLatiniPits.
                If oneCharater.Equals("ک") Or oneCharater.Equals("ك") Then
                    If Not Right1 Is Nothing Then
                        If Not Right1.Equals(" ") And htWithinK.Contains(Right1) Then
                            TextBox2.AppendText(SoraniLatiniPits.Item(oneCharater))
                            TextBox2.AppendText(SoraniLatiniPits.Item("i"))
                            TextBox2.AppendText(SoraniLatiniPits.Item(Right1))
                            i = i + 1
                            bOccured = True
                        End If
                    End If
                End If

                ' ب, پ, خ and د follow the same pattern as گ and ک, each with its own htWithin
                ' table. They are only tried when a next character exists.
                If Not Right1 Is Nothing Then
                    If oneCharater.Equals("ب") Then
                        If htWithinB.Contains(Right1) Then
                            TextBox2.AppendText(SoraniLatiniPits.Item(oneCharater))
                            TextBox2.AppendText(SoraniLatiniPits.Item("i"))
                            TextBox2.AppendText(SoraniLatiniPits.Item(Right1))
                            i = i + 1
                            bOccured = True
                        End If
                    End If

                    If oneCharater.Equals("پ") Then
                        If htWithinp.Contains(Right1) Then
                            TextBox2.AppendText(SoraniLatiniPits.Item(oneCharater))
                            TextBox2.AppendText(SoraniLatiniPits.Item("i"))
                            TextBox2.AppendText(SoraniLatiniPits.Item(Right1))
                            i = i + 1
                            bOccured = True
                        End If
                    End If

                    If oneCharater.Equals("خ") Then
                        If htWithinX.Contains(Right1) Then
                            TextBox2.AppendText(SoraniLatiniPits.Item(oneCharater))
                            TextBox2.AppendText(SoraniLatiniPits.Item("i"))
                            TextBox2.AppendText(SoraniLatiniPits.Item(Right1))
                            i = i + 1
                            bOccured = True
                        End If
                    End If

                    If oneCharater.Equals("د") Then
                        If htWithinD.Contains(Right1) Then
                            TextBox2.AppendText(SoraniLatiniPits.Item(oneCharater))
                            TextBox2.AppendText(SoraniLatiniPits.Item("i"))
                            TextBox2.AppendText(SoraniLatiniPits.Item(Right1))
                            i = i + 1
                            bOccured = True
                        End If
                    End If

                End If

                ' The three-character sequence ئ, ه, ChrW(8204) is looked up as one key and
                ' written as e, and i skips the two characters after ئ.
                If oneCharater.Equals("ئ") Then
                    If bOccured = False Then
                        If Right1.Equals("ه") Then
                            If Right2.Equals(ChrW(8204)) Then
                                TextBox2.AppendText(SoraniLatiniPits.Item("ئه" & ChrW(8204)))
                                bOccured = True
                                i = i + 2
                            End If
                        End If
                    End If
                End If

                ' Everything below runs only when the letter-pair rules above wrote nothing.
                If bOccured = False Then
                    If bOccured = False Then

                        Try
                            ' End-of-word rule. And and AndAlso share one precedence level and
                            ' OrElse is lower. The condition therefore holds when both letters are
                            ' consonants at the end of the text, or whenever the next character is
                            ' a space, period, ! or ؟. If neither letter is in soraniVowels, an i
                            ' and the current letter are written. Example: after ب was written as
                            ' b, a following ج before a space gives bic.
                            If htOnlyAlphabet.Contains(oneCharater) Then
                                If htOnlyAlphabet.Contains(Left1) Then
                                    If constants.Contains(oneCharater) And constants.Contains(Left1) AndAlso Right1 = Nothing OrElse (Right1 = " " OrElse Right1.Equals(".") OrElse Right1.Equals("!") OrElse Right1.Equals("؟")) Then
                                        If Not soraniVowels.Contains(Left1) Then
                                            If Not soraniVowels.Contains(oneCharater) Then
                                                TextBox2.AppendText(SoraniLatiniPits.Item("i"))
                                                TextBox2.AppendText(SoraniLatiniPits.Item(oneCharater))
                                                bOccured = True
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Catch ex As Exception

                        End Try

                        Try
                            ' A consonant followed by a consonant that ends the word: both letters
                            ' are written with i between them, and the second is skipped. Example:
                            ' after ا, the letters ب and ز before a space give biz.
                            If constants.Contains(oneCharater) Then
                                If constants.Contains(Right1) Then
                                    If Right2 = Nothing OrElse Right2 = " " OrElse Right2 = "" OrElse Right2.Equals(".") OrElse Right2.Equals("!") OrElse Right2.Equals("؟") Then
                                        TextBox2.AppendText(SoraniLatiniPits.Item(oneCharater))
                                        TextBox2.AppendText(SoraniLatiniPits.Item("i"))
                                        TextBox2.AppendText(SoraniLatiniPits.Item(Right1))
                                        i = i + 1
                                        bOccured = True
                                    End If
                                End If
                            End If
                        Catch ex As Exception

                        End Try

                        Try
                            ' ه before ا is consonantal: it is written as h, then a, and the ا is
                            ' consumed.
                            If oneCharater.Equals("ه") Then
                                If Right1.Equals("ا") Then
                                    If bOccured = False Then
                                        TextBox2.AppendText(SoraniLatiniPits.Item("_h"))
                                        TextBox2.AppendText(SoraniLatiniPits.Item(Right1))
                                        bOccured = True
                                        i = i + 1
                                    End If
                                End If
                            End If
                        Catch ex As Exception

                        End Try
                        ' First-pass rules under bCapitalLetters decide how the opening character
                        ' of the text is written. An initial ی and و come out as the consonants y
                        ' and w through the _y and _w keys. An initial ڕ comes out as a single r,
                        ' because Item("r") finds the Latin passthrough entry and not the rr that
                        ' ڕ maps to.
                        If bCapitalLetters Then
                            ' This read has no Try of its own. With a one-character text it
                            ' throws, the outer Catch ends the pass, and bCapitalLetters stays
                            ' True for the next pass.
                            aCharFromRight = strCopied.Substring(i + 1, 1)

                            If (constants.Contains(oneCharater) And constants.Contains(aCharFromRight)) Or aCharFromRight.Equals("و") Then
                                If oneCharater.Equals("ڕ") Then
                                    TextBox2.AppendText(SoraniLatiniPits.Item("r"))
                                    bOccured = True
                                ElseIf oneCharater.Equals("ی") Then
                                    TextBox2.AppendText(SoraniLatiniPits.Item("_y"))
                                    bOccured = True
                                End If
                            ElseIf oneCharater.Equals("ی") And bOccured = False Then
                                TextBox2.AppendText(SoraniLatiniPits.Item("_y"))
                                bOccured = True
                            ElseIf oneCharater.Equals("و") Then
                                If constants.Contains(aCharFromRight) Then
                                    bOccured = True
                                    TextBox2.AppendText(SoraniLatiniPits.Item("_w"))
                                    TextBox2.AppendText(SoraniLatiniPits.Item("i"))
                                Else
                                    bOccured = True
                                    TextBox2.AppendText(SoraniLatiniPits.Item("_w"))
                                End If
                            ElseIf oneCharater.Equals("ڕ") Then
                                TextBox2.AppendText(SoraniLatiniPits.Item("r"))
                                bOccured = True
                            ElseIf oneCharater.Equals("ه") Then
                                If Right1.Equals("ه") Then
                                    If Right2.Equals(ChrW(8204)) Then
                                        TextBox2.AppendText(SoraniLatiniPits.Item("_h"))
                                        TextBox2.AppendText(SoraniLatiniPits.Item("e"))
                                        bOccured = True
                                        i = i + 1
                                    End If
                                End If
                            ElseIf oneCharater.Equals("ئ") Then
                                Right1 = strCopied.Substring(i + 1, 1)
                                If Right1.Equals("") Then
                                    TextBox2.AppendText(SoraniLatiniPits.Item(oneCharater))
                                    bOccured = True
                                    i = i + 1
                                End If
                            End If

                            ' Any other opening consonant pair gets the i inserted. Example: an
                            ' opening ب, ز gives biz, and the ز is skipped.
                            If (constants.Contains(oneCharater) And constants.Contains(aCharFromRight)) And bOccured = False Then
                                TextBox2.AppendText(SoraniLatiniPits.Item(oneCharater))
                                TextBox2.AppendText(SoraniLatiniPits.Item("i"))
                                TextBox2.AppendText(SoraniLatiniPits.Item(aCharFromRight))
                                bOccured = True
                                i = i + 1
                            End If
                        End If

                        ' A double و anywhere is written as the single Latin û, and the second و
                        ' is skipped.
                        If Not Right1 Is Nothing Then
                            If oneCharater.Equals("و") Then
                                If Right1.Equals("و") Then
                                    TextBox2.AppendText(SoraniLatiniPits.Item("وو"))
                                    bOccured = True
                                    i = i + 1
                                End If
                            End If
                        End If

                        ' ئ before ۆ writes o. Right1 is re-read here without a Try, so an ئ as
                        ' the very last character ends the pass in the outer Catch.
                        If oneCharater.Equals("ئ") Then
                            Right1 = strCopied.Substring(i + 1, 1)

                            If Right1.Equals("ۆ") Then
                                TextBox2.AppendText(SoraniLatiniPits.Item("ۆ"))
                                bOccured = True
                                i = i + 1
                            End If
                        End If


                        ' A space starts a new word: it is written, then the next two characters
                        ' are checked for word-start spellings. aCharFromRight holds the character
                        ' after the space, and aCharFromLeft the one after that.
                        If oneCharater.Equals(" ") Then
                            If bOccured = False Then
                                ' The space itself is written first. The checks below then write
                                ' the start of the next word and advance i past what they used.
                                TextBox2.AppendText(SoraniLatiniPits.Item(" "))
                                Try
                                    aCharFromRight = strCopied.Substring(i + 1, 1)
                                    aCharFromLeft = strCopied.Substring(i + 2, 1)
                                Catch ex As Exception
                                End Try

                                If Not aCharFromRight Is Nothing Then
                                    If oneCharater.Equals("و") Then
                                        If aCharFromRight.Equals("و") Then
                                            TextBox2.AppendText(SoraniLatiniPits.Item("وو"))
                                            bOccured = True
                                            i = i + 1
                                        End If
                                    End If
                                End If

                                ' A word opening with two consonants gets i between them. Example:
                                ' a space followed by ب and ز gives " biz", and i jumps over both
                                ' letters.
                                If (constants.Contains(aCharFromRight) AndAlso constants.Contains(aCharFromLeft)) Then
                                    TextBox2.AppendText(SoraniLatiniPits.Item(aCharFromRight))
                                    TextBox2.AppendText(SoraniLatiniPits.Item("i"))
                                    TextBox2.AppendText(SoraniLatiniPits.Item(aCharFromLeft))
                                    i = i + 2
                                    bOccured = True
                                End If

                                ' A word-initial ی is the consonant y.
                                If aCharFromRight.Equals("ی") And bOccured = False Then
                                    bOccured = True
                                    TextBox2.AppendText(SoraniLatiniPits.Item("_y"))
                                    i = i + 1
                                Else

                                    If constants.Contains(aCharFromRight) AndAlso constants.Contains(aCharFromLeft) And bOccured = False Then
                                        TextBox2.AppendText(SoraniLatiniPits.Item(aCharFromRight))
                                        TextBox2.AppendText(SoraniLatiniPits.Item("i"))
                                        TextBox2.AppendText(SoraniLatiniPits.Item(aCharFromLeft))
                                        i = i + 2
                                    ElseIf aCharFromRight.Equals("و") And bOccured = False Then
                                        If constants.Contains(aCharFromLeft) Then
                                            bOccured = True
                                            TextBox2.AppendText(SoraniLatiniPits.Item("_w"))
                                            TextBox2.AppendText(SoraniLatiniPits.Item("i"))
                                            i = i + 1
                                        Else
                                            bOccured = True
                                            TextBox2.AppendText(SoraniLatiniPits.Item("_w"))
                                            i = i + 1
                                        End If
                                    ElseIf oneCharater.Equals("و") And bOccured = False Then
                                        TextBox2.AppendText(SoraniLatiniPits.Item("_w"))
                                        i = i + 1
                                        Try
                                            bOccured = True
                                            aCharFromRight = strCopied.Substring(i + 1, 1)
                                            If constants.Contains(aCharFromRight) Then
                                                TextBox2.AppendText(SoraniLatiniPits.Item("i"))
                                                TextBox2.AppendText(SoraniLatiniPits.Item(aCharFromRight))
                                                i = i + 1
                                            End If
                                        Catch ex As Exception

                                        End Try
                                        If constants.Contains(oneCharater) Then
                                            If bOccured = False Then
                                                Try
                                                    If oneCharater.Equals("ی") Then
                                                        bOccured = True
                                                        TextBox2.AppendText(SoraniLatiniPits.Item("_y"))
                                                        i = i + 1
                                                        oneCharater = strCopied.Substring(i, 1)
                                                        TextBox2.AppendText(SoraniLatiniPits.Item(oneCharater))
                                                    Else
                                                        bOccured = True
                                                        TextBox2.AppendText(SoraniLatiniPits.Item(oneCharater))
                                                        i = i + 1
                                                        oneCharater = strCopied.Substring(i, 1)
                                                        TextBox2.AppendText(SoraniLatiniPits.Item(oneCharater))
                                                    End If

                                                    aCharFromRight = strCopied.Substring(i + 1, 1)
                                                    If Not oneCharater.Equals("و") And bOccured = False Then
                                                        If constants.Contains(aCharFromRight) And constants.Contains(oneCharater) Then
                                                            TextBox2.AppendText(SoraniLatiniPits.Item("i"))
                                                            TextBox2.AppendText(SoraniLatiniPits.Item(aCharFromRight))
                                                            i = i + 1
                                                        End If
                                                    End If

                                                Catch ex As Exception

                                                End Try
                                            End If
                                        End If
                                    End If
                                End If

                            End If
                        End If

                        ' ئ followed by ا, ۆ or و collapses to the Latin vowel a, o or u. The GoTo
                        ' skips the remaining ئ checks because the pair is already written.
                        If oneCharater.Equals("ئ") Then
                            If bOccured = False Then
                                Try
                                    aCharFromRight = strCopied.Substring(i + 1, 1)

                                    If aCharFromRight.Equals("ا") Then
                                        TextBox2.AppendText(SoraniLatiniPits.Item("ئا"))
                                        bOccured = True
                                        i = i + 1
                                        GoTo RunPass
                                    End If

                                    If aCharFromRight.Equals("ۆ") Then
                                        TextBox2.AppendText(SoraniLatiniPits.Item("ۆ"))
                                        bOccured = True
                                        i = i + 1
                                        GoTo RunPass
                                    End If

                                    If aCharFromRight.Equals("و") Then
                                        TextBox2.AppendText(SoraniLatiniPits.Item("و"))
                                        bOccured = True
                                        i = i + 1
                                    End If
                                Catch ex As Exception

                                End Try
                            End If
                        End If
RunPass:
                        ' ئ, ه, ChrW(8204) becomes e, and the character after the sequence is
                        ' written in this same pass. Example: ئ, ه, ChrW(8204), م gives em, with i
                        ' left on the م so the loop moves past it.
                        If oneCharater.Equals("ئ") Then
                            If bOccured = False Then
                                aCharFromRight = strCopied.Substring(i + 1, 1)
                                If aCharFromRight.Equals("ه") Then

                                    aCharFromRight = strCopied.Substring(i + 2, 1)
                                    If aCharFromRight = ChrW(8204) Then
                                        TextBox2.AppendText(SoraniLatiniPits.Item("_ee"))
                                        bOccured = True
                                        i = i + 3
                                        oneCharater = strCopied.Substring(i, 1)
                                        TextBox2.AppendText(SoraniLatiniPits.Item(oneCharater))
                                    End If

                                ElseIf aCharFromRight.Equals("ی") Then
                                    ' ئ followed by ی is written as î, the mapping of ی, and the ی
                                    ' is skipped.
                                    TextBox2.AppendText(SoraniLatiniPits.Item("ی"))
                                    bOccured = True
                                    i = i + 1
                                End If

                            End If
                        End If

                        ' Any other ڕ is written as rr.
                        If oneCharater.Equals("ڕ") Then
                            If bOccured = False Then
                                TextBox2.AppendText(SoraniLatiniPits.Item("ڕ"))
                                bOccured = True
                            End If
                        End If


                        ' A ه before ChrW(8204) or before punctuation is the vowel e. Only the ه
                        ' is consumed, so the ChrW(8204) is met on the next pass.
                        If oneCharater.Equals("ه") Then
                            If bOccured = False Then
                                Try
                                    aCharFromRight = strCopied.Substring(i + 1, 1)

                                    If aCharFromRight = ChrW(8204) Then
                                        TextBox2.AppendText(SoraniLatiniPits.Item("e"))
                                        bOccured = True

                                    ElseIf htPunctuation.Contains(aCharFromRight) Then
                                        TextBox2.AppendText(SoraniLatiniPits.Item("e"))
                                        bOccured = True

                                    End If

                                    ' An e is also written when the next character is a line
                                    ' feed.
                                    If aCharFromRight.Equals(vbLf) Then
                                        TextBox2.AppendText(SoraniLatiniPits.Item("e"))
                                        bOccured = True
                                    End If

                                Catch ex As Exception

                                End Try

                            End If
                        End If

                        If oneCharater.Equals("و") Then
                            If bOccured = False Then
                                Try
                                    aCharFromRight = strCopied.Substring(i + 1, 1)

                                Catch ex As Exception
                                    aCharFromRight = ""
                                End Try


                                If aCharFromRight.Equals("و") Then
                                    TextBox2.AppendText(SoraniLatiniPits.Item("وو"))
                                    bOccured = True
                                End If

                            End If
                        End If

                        ' textbox1 is a RichTextBox, whose Text separates lines with a bare line
                        ' feed.
                        If oneCharater.Equals(vbLf) Then
                            If bOccured = False Then
                                Try
                                    ' "bre" is a carriage return, a line feed and a space. The
                                    ' plain TextBox2 needs CR LF to break a line, and
                                    ' capitalizeFirstChar looks for the trailing space after a
                                    ' line feed before it uppercases the next letter.
                                    TextBox2.AppendText(SoraniLatiniPits.Item("bre"))

                                    ' The characters after the line feed are read like a word
                                    ' start: aCharFromRight is the first character of the new line
                                    ' and aCharFromLeft the second.
                                    Try
                                        aCharFromRight = strCopied.Substring(i + 1, 1)
                                    Catch ex As Exception

                                    End Try

                                    Try
                                        aCharFromLeft = strCopied.Substring(i + 2, 1)
                                    Catch ex As Exception
                                    End Try

                                    ' From here on, Right1 and Right2 are the second and third
                                    ' characters after the line feed; the ئه check below uses
                                    ' them.
                                    Right1 = aCharFromLeft

                                    Try
                                        Right2 = strCopied.Substring(i + 3, 1)
                                    Catch ex As Exception

                                    End Try

                                    ' Right3 is read without a Try of its own. When fewer than
                                    ' three characters follow the line feed, the enclosing Try
                                    ' ends the line-start checks right after the break was
                                    ' written.
                                    Right3 = strCopied.Substring(i + 3, 1)
                                    ' A line-initial و is w, or wi before a consonant.
                                    If aCharFromRight.Equals("و") Then
                                        If constants.Contains(aCharFromLeft) Then
                                            bOccured = True
                                            TextBox2.AppendText(SoraniLatiniPits.Item("_w"))
                                            TextBox2.AppendText(SoraniLatiniPits.Item("i"))
                                            i = i + 1
                                        Else
                                            bOccured = True
                                            TextBox2.AppendText(SoraniLatiniPits.Item("_w"))
                                            i = i + 1
                                        End If
                                    End If

                                    ' A line-initial ی is y. هه followed by ChrW(8204) gives he
                                    ' and consumes both ه, leaving ChrW(8204) for the next pass.
                                    ' ها gives ha and consumes both letters.
                                    If aCharFromRight.Equals("ی") Then
                                        TextBox2.AppendText(SoraniLatiniPits.Item("_y"))
                                        i = i + 1
                                        bOccured = True
                                    ElseIf aCharFromRight.Equals("ه") AndAlso aCharFromLeft.Equals("ه") AndAlso Right3.Equals(ChrW(8204)) Then
                                        TextBox2.AppendText(SoraniLatiniPits.Item("_h"))
                                        TextBox2.AppendText(SoraniLatiniPits.Item("e"))
                                        bOccured = True
                                        i = i + 2
                                    ElseIf aCharFromRight.Equals("ه") AndAlso aCharFromLeft.Equals("ا") Then
                                        TextBox2.AppendText(SoraniLatiniPits.Item("_h"))
                                        TextBox2.AppendText(SoraniLatiniPits.Item(aCharFromLeft))
                                        bOccured = True
                                        i = i + 2

                                    ElseIf aCharFromRight.Equals("ئ") Then
                                        If bOccured = False Then
                                            Try
                                                oneCharater = aCharFromRight
                                                aCharFromRight = strCopied.Substring(i + 2, 1)

                                                ' ئا, ئۆ and ئو at a line start give a, o and u. i
                                                ' lands on the second letter of the pair, so the
                                                ' loop moves past it.
                                                If aCharFromRight.Equals("ا") Then
                                                    TextBox2.AppendText(SoraniLatiniPits.Item("ئا"))
                                                    bOccured = True
                                                    i = i + 2
                                                    GoTo NextIf
                                                End If

                                                If aCharFromRight.Equals("ۆ") Then
                                                    TextBox2.AppendText(SoraniLatiniPits.Item("ۆ"))
                                                    bOccured = True
                                                    i = i + 2
                                                    GoTo NextIf
                                                End If

                                                If aCharFromRight.Equals("و") Then
                                                    TextBox2.AppendText(SoraniLatiniPits.Item("و"))
                                                    bOccured = True
                                                    i = i + 2
                                                    GoTo NextIf
                                                End If

                                                ' With Right1 and Right2 set above, ئ, ه, ChrW(8204)
                                                ' at the line start gives e, and i jumps over all
                                                ' three characters.
                                                If oneCharater.Equals("ئ") Then
                                                    If Right1.Equals("ه") Then
                                                        If Right2.Equals(ChrW(8204)) Then
                                                            TextBox2.AppendText(SoraniLatiniPits.Item("ئه" & ChrW(8204)))
                                                            bOccured = True
                                                            i = i + 3
                                                        End If
                                                    End If
                                                End If


                                            Catch ex As Exception

                                            End Try
                                        End If

                                    End If
NextIf:

                                    ' A line-start consonant pair, or a first letter followed by
                                    ' و, gets the inserted i, and both letters are consumed.
                                    If bOccured = False And Not oneCharater.Equals("و") Then
                                        If (constants.Contains(aCharFromRight) And constants.Contains(aCharFromLeft)) Or aCharFromLeft.Equals("و") Then
                                            bOccured = True
                                            TextBox2.AppendText(SoraniLatiniPits.Item(aCharFromRight))
                                            TextBox2.AppendText(SoraniLatiniPits.Item("i"))
                                            TextBox2.AppendText(SoraniLatiniPits.Item(aCharFromLeft))
                                            i = i + 2
                                        End If
                                    End If

                                Catch ex As Exception

                                End Try

                            End If
                        End If

                        ' A ه that is not followed by a space or punctuation is the consonant h.
                        ' Otherwise it is written through the plain map, which gives e.
                        If oneCharater.Equals("ه") Then
                            If bOccured = False Then
                                Try
                                    aCharFromLeft = strCopied.Substring(i + 1, 1)
                                    If Not aCharFromLeft.Equals(" ") Then
                                        If Not htPunctuation.Contains(aCharFromLeft) Then
                                            TextBox2.AppendText(SoraniLatiniPits.Item("_h"))
                                            bOccured = True
                                            GoTo NextIfH
                                        End If
                                    End If

                                    TextBox2.AppendText(SoraniLatiniPits.Item(oneCharater))
                                    bOccured = True

                                Catch ex As Exception

                                End Try
                            End If
                        End If
NextIfH:
                        If Not bOccured Then
                            Try

                                ' After ڵ, a letter followed by two consonants is written as the
                                ' letter, the next consonant, i and the third consonant. Example:
                                ' د, ک, ر gives dkir. The GoTo jumps straight to the fallback
                                ' check, which bOccured then skips.
                                If Left1.Equals("ڵ") Then
                                    If constants.Contains(Right1) Then
                                        If constants.Contains(Right2) Then
                                            Left1 = strCopied.Substring(i, 1)
                                            TextBox2.AppendText(SoraniLatiniPits.Item(Left1))
                                            TextBox2.AppendText(SoraniLatiniPits.Item(Right1))
                                            TextBox2.AppendText(SoraniLatiniPits.Item("i"))
                                            TextBox2.AppendText(SoraniLatiniPits.Item(Right2))
                                            bOccured = True
                                            i = i + 2
                                            GoTo NextIf2
                                        End If
                                    End If
                                End If

                                ' A consonant between two consonants takes an i before the
                                ' following one, unless that one is و; the following consonant is
                                ' then skipped.
                                If constants.Contains(Cur) Then
                                    If constants.Contains(Left1) Then
                                        If constants.Contains(Right1) Then
                                            If Not Right1.Equals("و") Then
                                                TextBox2.AppendText(SoraniLatiniPits.Item(Cur))
                                                TextBox2.AppendText(SoraniLatiniPits.Item("i"))
                                                TextBox2.AppendText(SoraniLatiniPits.Item(Right1))
                                                bOccured = True
                                                i = i + 1
                                            End If
                                        End If
                                    End If
                                End If

                            Catch ex As Exception

                            End Try

                        End If
                    End If
                End If
NextIf2:

                ' Fallback: a character that no rule handled is written through its plain
                ' SoraniLatiniPits entry.
                If Not bOccured Then
                    TextBox2.AppendText(SoraniLatiniPits.Item(oneCharater))
                End If


                ' Runs once: bCapitalLetters stays True only until a pass reaches this point
                ' without throwing, normally the first character. The output so far is trimmed and
                ' its first letter uppercased before FindAndReplace runs. That is why
                ' FindAndReplace carries capitalised variants such as "Eu" and "Iê"; later
                ' sentence starts are capitalised only afterwards, by capitalizeFirstChar.
                If bCapitalLetters Then
                    Try
                        Dim copiedText As String = TextBox2.Text.Trim
                        ' Chars(0) throws on an empty output. The Catch swallows it and
                        ' bCapitalLetters is still cleared below, so the uppercase step is not
                        ' retried.
                        Dim firstLetter As String = copiedText.Chars(0)
                        Dim restPart As String = Mid(copiedText, 2)
                        TextBox2.Clear()
                        TextBox2.AppendText(firstLetter.ToUpper + restPart)
                    Catch ex As Exception

                    End Try
                    bCapitalLetters = False
                End If

            Catch exp As Exception
            End Try

        Next i

        ' Post-processing order matters. FindAndReplace works on the raw output, and Pack then
        ' collapses runs of spaces. capitalizeFirstChar relies on the single space that Pack
        ' leaves after ".", "!", "?" and after a line feed.
        Dim s As String
        s = TextBox2.Text.Trim()
        s = FindAndReplace(s)
        ' Pack returns each word with a leading space, so the final text starts with a space.
        s = Pack(s.Trim)
        TextBox2.Text = capitalizeFirstChar(s)
        TextBox2.Visible = True

    End Sub


    ''' <summary>
    ''' Returns True only for ێ and ی. Any other string, including the empty string, gives False,
    ''' while Nothing throws at Equals.
    ''' </summary>
    Private Function exceptions(ByVal pit As String) As Boolean
        If pit.Equals("ێ") Or pit.Equals("ی") Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' The replacements apply in the order written, each on the result of the ones before, so
    ''' moving a line changes the output. Example: kuwe becomes kûe at the uw rule and turns back
    ''' into kuwe at the next line. With no As clause the function returns Object, and
    ''' soraniBoLatini stores the result back into a String.
    ''' </summary>
    Private Function FindAndReplace(ByVal strReplace As String)

        ' This rule comes first because the shorter iu and ui rules further down would otherwise
        ' break the sequence apart.
        strReplace = strReplace.Replace("iuiu", "û")
        strReplace = strReplace.Replace("iîa", "iya")
        strReplace = strReplace.Replace("uw", "û")
        strReplace = strReplace.Replace("ûe", "uwe")
        ' After a, ê or e, a following u becomes the consonant w; the eu, êu and eue rules do the
        ' same.
        strReplace = strReplace.Replace("au", "aw")
        strReplace = strReplace.Replace("êu", "êw")
        ' The rid, mip, sit, nig, nid, nib and tid rules remove the i between these particular
        ' consonant pairs.
        strReplace = strReplace.Replace("rid", "rd")
        strReplace = strReplace.Replace("aî", "ayi")
        strReplace = strReplace.Replace("eue", "ewe")
        strReplace = strReplace.Replace("ua", "wa")
        strReplace = strReplace.Replace("yie", "îye")
        strReplace = strReplace.Replace("ue", "we")
        strReplace = strReplace.Replace("oî", "oy")
        strReplace = strReplace.Replace("eu", "ew")
        strReplace = strReplace.Replace("Eu", "Ew")
        strReplace = strReplace.Replace("yia", "îya")
        ' Doubled i letters shrink: îi becomes î, îî becomes îy and ii becomes i.
        strReplace = strReplace.Replace("îi", "î")
        strReplace = strReplace.Replace("îî", "îy")
        strReplace = strReplace.Replace("ii", "i")
        ' Capitalised variants such as Iî, Iê, Îe and Ûî exist because the first letter of the
        ' text was uppercased before this function runs.
        strReplace = strReplace.Replace("Iî", "Î")
        strReplace = strReplace.Replace("Iê", "Ê")
        strReplace = strReplace.Replace("iê", "ê")
        strReplace = strReplace.Replace("îa", "ya")
        strReplace = strReplace.Replace("îe", "ye")
        strReplace = strReplace.Replace("Îe", "Ye")
        strReplace = strReplace.Replace("îo", "yo")
        strReplace = strReplace.Replace("êî", "êy")
        strReplace = strReplace.Replace("eî", "ey")
        strReplace = strReplace.Replace("aû", "aw")
        strReplace = strReplace.Replace("uî", "wî")
        strReplace = strReplace.Replace("ûî", "ûy")
        strReplace = strReplace.Replace("Ûî", "Ûy")
        strReplace = strReplace.Replace("aîy", "ay")
        strReplace = strReplace.Replace("îu", "îw")
        strReplace = strReplace.Replace("eê", "hê")
        ' A word-initial rr, the mapping of ڕ, becomes a single r.
        strReplace = strReplace.Replace(" rr", " r")
        ' A one-letter word w becomes û.
        strReplace = strReplace.Replace(" w ", " û ")
        strReplace = strReplace.Replace("ie", "e")
        strReplace = strReplace.Replace("Ie", "E")
        strReplace = strReplace.Replace("uê", "wê")
        strReplace = strReplace.Replace("Uê", "Wê")
        strReplace = strReplace.Replace("mip", "mp")
        strReplace = strReplace.Replace("ûê", "ûwê")
        strReplace = strReplace.Replace("sit", "st")
        strReplace = strReplace.Replace("Sit", "St")
        ' These run before the www rules below, so those rules see their û output.
        strReplace = strReplace.Replace("ww", "û")
        strReplace = strReplace.Replace("uu", "û")
        strReplace = strReplace.Replace("yi ", "y ")
        strReplace = strReplace.Replace("ûe", "uwe")
        strReplace = strReplace.Replace("Iu", "U")
        strReplace = strReplace.Replace("iu", "u")
        strReplace = strReplace.Replace("ui", "wi")
        strReplace = strReplace.Replace("ûî", "ûy")
        strReplace = strReplace.Replace("Ûî", "Ûy")
        strReplace = strReplace.Replace("nig", "ng")
        strReplace = strReplace.Replace("nid", "nd")
        strReplace = strReplace.Replace("ûi", "û")
        strReplace = strReplace.Replace("yi", "y")
        strReplace = strReplace.Replace("Ûw.", "www.")
        strReplace = strReplace.Replace("ûw.", "www.")
        strReplace = strReplace.Replace("Wû.", "www.")
        strReplace = strReplace.Replace("nib", "nb")
        ' şn and Şn get an i back, the opposite of the cluster rules above.
        strReplace = strReplace.Replace("şn", "şin")
        strReplace = strReplace.Replace("Şn", "Şin")
        strReplace = strReplace.Replace("Şit", "Şt")
        strReplace = strReplace.Replace("şit", "şt")
        strReplace = strReplace.Replace("tid", "td")
        strReplace = strReplace.Replace("iû", "û")
        Return strReplace

    End Function


    ''' <summary>
    ''' Creates and fills constants and htPunctuation; both tables are only queried with Contains.
    ''' </summary>
    Private Sub constantsLetter()

        constants = New System.Collections.Hashtable
        htPunctuation = New System.Collections.Hashtable
        htPunctuation.Add(".", ".")
        htPunctuation.Add(":", ":")
        htPunctuation.Add("؟", "؟")
        htPunctuation.Add("،", "،")
        htPunctuation.Add("!", "!")
        htPunctuation.Add("؛", "؛")
        htPunctuation.Add("(", "(")
        htPunctuation.Add(")", ")")

        constants.Add("ب", "ب")
        constants.Add("د", "د")
        constants.Add("ف", "ف")
        constants.Add("گ", "گ")
        constants.Add("ژ", "ژ")
        constants.Add("ک", "ک")
        constants.Add("چ", "چ")
        constants.Add("ك", "ك")
        constants.Add("ڵ", "ڵ")
        constants.Add("ڕ", "ڕ")
        constants.Add("م", "ب")
        constants.Add("ن", "ن")
        constants.Add("پ", "پ")
        constants.Add("ق", "ق")
        constants.Add("ر", "ر")
        constants.Add("س", "س")
        constants.Add("ش", "ش")
        constants.Add("ت", "ب")
        constants.Add("ڤ", "ف")
        constants.Add("خ", "خ")
        constants.Add("ل", "ل")
        constants.Add("ز", "ز")

    End Sub

    ''' <summary>
    ''' Scans with 1-based Mid and uppercases the letter after '.', '!', '?' or a line feed when
    ''' exactly one space follows. The Mid statement replaces that character in place, and counter
    ''' is moved past it inside the loop before For adds one more. Example: in "a. b" the period is
    ''' at 2, the space at 3 and b at 4, giving "a. B".
    ''' </summary>
    Private Function capitalizeFirstChar(ByVal sentence As String) As String

        Dim biggerTxt As String = sentence
        Dim oneChar As String

        For counter As Integer = 1 To biggerTxt.Length Step 1

            ' The four checks run in turn on the same oneChar. A check that fires moves counter,
            ' so the later checks in this iteration see a character further on. Each check has its
            ' own Try, so an index past the end does not stop the scan.
            oneChar = Mid(biggerTxt, counter, 1)

            Try
                ' The brackets make '.', '!' and '?' literal in Like, where a bare ? would match
                ' any character. The Arabic ؟ is not checked, but SoraniLatiniPits has already
                ' turned it into '?'.
                If oneChar Like "[.]" Then

                    counter += 1
                    oneChar = Mid(biggerTxt, counter, 1)

                    If oneChar.Equals(" ") Then
                        counter += 1
                        oneChar = Mid(biggerTxt, counter, 1)
                        Mid(biggerTxt, counter, 1) = UCase(oneChar)
                        counter += 1
                    End If
                End If
            Catch e As Exception
            End Try

            Try
                ' A line feed followed by a space is what "bre" leaves after Pack, so the first
                ' letter of each new line is uppercased here.
                If oneChar.Equals(vbLf) Then
                    counter += 1
                    oneChar = Mid(biggerTxt, counter, 1)
                    If oneChar.Equals(" ") Then
                        counter += 1
                        oneChar = Mid(biggerTxt, counter, 1)
                        Mid(biggerTxt, counter, 1) = UCase(oneChar)
                        counter += 1
                    End If
                End If
            Catch e As Exception
            End Try

            Try
                If oneChar Like "[!]" Then
                    counter += 1
                    oneChar = Mid(biggerTxt, counter, 1)

                    If oneChar.Equals(" ") Then
                        counter += 1
                        oneChar = Mid(biggerTxt, counter, 1)
                        Mid(biggerTxt, counter, 1) = UCase(oneChar)
                        counter += 1
                    End If
                End If
            Catch e As Exception
            End Try

            Try
                If oneChar Like "[?]" Then
                    counter += 1
                    oneChar = Mid(biggerTxt, counter, 1)
                    If oneChar.Equals(" ") Then
                        counter += 1
                        oneChar = Mid(biggerTxt, counter, 1)
                        Mid(biggerTxt, counter, 1) = UCase(oneChar)
                        counter += 1
                    End If
                End If
            Catch e As Exception
            End Try

        Next
        Return biggerTxt
    End Function

    ''' <summary>
    ''' Splits on single spaces and rejoins the non-empty words, each with one space in front, so
    ''' the result starts with a space: "a  b" gives " a b". When no word is left, the result is
    ''' empty.
    ''' </summary>
    Private Function Pack(ByVal str As String) As String

        Dim buffer As String = ""
        Dim words
        ' Split on a single space keeps tabs, CR and LF inside the pieces, so line breaks survive.
        words = Split(str, " ")
        Dim count As Long
        For count = LBound(words) To UBound(words)
            ' Empty pieces come from runs of spaces and from spaces at either end.
            If Not words(count) = "" Then
                buffer &= " " & words(count)
            End If
        Next count
        Return buffer

    End Function

    ''' <summary>
    ''' Tests membership in the Sorani consonant table; a Nothing argument makes Hashtable.Contains
    ''' throw.
    ''' </summary>
    Private Function isConstants(ByVal pit As String) As Boolean

        If constants.Contains(pit) Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Has no Handles clause. When it runs, it converts without setting isSoraniLatini.
    ''' </summary>
    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        soraniBoLatini()
    End Sub

#End Region

#Region "Save file"

    ''' <summary>
    ''' Writes the current result lines with CRLF endings, followed by a separator block, to the
    ''' file chosen in SaveFileDialog1. Any failure is reported in a message box.
    ''' </summary>
    Private Sub save()
        Dim FilePath As String
        Dim fileWriter As StreamWriter
        Dim fileStream As FileStream
        Dim listOfLines As String
        Dim j

        Try
            If SaveFileDialog1.ShowDialog = DialogResult.OK Then
                FilePath = SaveFileDialog1.FileName
                ' File.Create makes or truncates the file and is closed at once so the
                ' StreamWriter below can open the same path. With append set to False, the writer
                ' overwrites it anyway.
                fileStream = File.Create(FilePath)
                fileStream.Close()
                fileWriter = New StreamWriter(FilePath, False)
                Dim lines() As String
                ' isSoraniLatini was set by the last conversion, so the file holds that
                ' conversion's output box.
                If isSoraniLatini Then
                    lines = TextBox2.Lines
                Else
                    lines = rchSorani.Lines
                End If

                ' listOfLines starts as Nothing, which VB string concatenation treats as empty.
                ' With no lines, GetUpperBound is -1 and the loop body never runs.
                For j = 0 To lines.GetUpperBound(0)
                    listOfLines += lines(j) & vbCrLf
                Next
                fileWriter.Write(listOfLines)
                fileWriter.Write(vbCrLf)
                ' A separator row, a notice line and a second separator follow the text.
                fileWriter.Write("´´´´´´´´´´´´´´´´´´´´´´´´´´´´´´´´´´´´´´´´´´´´´´")
                fileWriter.Write(vbCrLf)
                fileWriter.Write("Please note that this is currently experimental - please report any bugs or suggestions to Elviro at: elviro@bridavo.example")
                fileWriter.Write(vbCrLf)
                fileWriter.Write("´´´´´´´´´´´´´´´´´´´´´´´´´´´´´´´´´´´´´´´´´´´´´´")
                fileWriter.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub
#End Region

#Region "conversion methods from Latini to Sorani"

    ''' <summary>
    ''' Stores the negated press position inside banner, so MouseMove can keep that point under the
    ''' cursor.
    ''' </summary>
    Private Sub banner_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles banner.MouseDown
        ' Get the mouse offset in the PictureBox control.
        Me.mouse_offset = New Point(-e.X, -e.Y)
    End Sub

    ''' <summary>
    ''' Set on MouseDown and read on each MouseMove.
    ''' </summary>
    Private mouse_offset As Point

    ''' <summary>
    ''' While the left button is held, the form is placed at the screen cursor position minus the
    ''' press offset. Example: a press at (30, 10) in banner with the cursor at (500, 300) puts the
    ''' form at (470, 290).
    ''' </summary>
    Private Sub banner_MouseMove( _
     ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
     Handles banner.MouseMove
        Dim new_location As Point
        ' Move the form when the mouse drags the PictureBox.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            new_location = Control.MousePosition
            new_location.Offset(Me.mouse_offset.X, Me.mouse_offset.Y)
            Me.Location = new_location
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Starts in Sorani-to-Latin mode: the plain text boxes are shown, and the rich boxes, the save
    ''' button and pnlPit are hidden.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        textbox1.Visible = True
        TextBox2.Visible = True
        rchLatini.Visible = False
        rchSorani.Visible = False
        btnSave.Visible = False
        lblSL.Visible = True
        lblLatSo.Visible = False
        pnlPit.Visible = False
        pnlPit.Visible = False
    End Sub

    Private Sub btnCopyRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Fires both when rdoLatiniSorani becomes checked and when it is cleared. The first five lines
    ''' run in both cases, so on a switch back the labels and pnlPit are also set by
    ''' rdoSoraniLatini_CheckedChanged, which handles the other radio button.
    ''' </summary>
    Private Sub rdoLatiniSorani_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoLatiniSorani.CheckedChanged
        pnlPit.Visible = True
        btnSorani2Latini.Visible = True
        btnSave.Visible = False
        lblSL.Visible = False
        lblLatSo.Visible = True
        If rdoLatiniSorani.Checked Then
            textbox1.Visible = False
            TextBox2.Visible = False
            rchLatini.Visible = True
            rchSorani.Visible = True

        Else
            textbox1.Visible = True
            TextBox2.Visible = True
            rchLatini.Visible = False
            rchSorani.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Converts Latin to Sorani: the text is lowercased and normalised, then walked one character
    ''' at a time. Each pass records vowel and doubled-consonant pairs, then handles line breaks,
    ''' word starts and r. Anything still unwritten (bContinue True) goes to foreignLetters, which
    ''' may consume a second letter and returns the new index.
    ''' </summary>
    Private Sub startConversion()
        Dim strLatini As String = rchLatini.Text.Trim().ToLower()
        strLatini = strLatini.ToLower.Trim
        ' A standalone e or ye before a comma or period is joined to the previous word by removing
        ' the space in front of it.
        strLatini = strLatini.Replace(" e,", "e,")
        strLatini = strLatini.Replace(" e.", "e.")
        strLatini = strLatini.Replace(" ye,", "ye,")
        strLatini = strLatini.Replace(" ye.", "ye.")
        strLatini = strLatini.Replace("mîllet", "mîlet")

        ' A space is added after each punctuation mark, and before ')'. The following letter is
        ' then preceded by a space and is caught by the word-start check.
        strLatini = strLatini.Replace(".", ". ")
        strLatini = strLatini.Replace("?", "? ")
        strLatini = strLatini.Replace("!", "! ")
        strLatini = strLatini.Replace(":", ": ")
        strLatini = strLatini.Replace(",", ", ")
        strLatini = strLatini.Replace(";", "; ")
        strLatini = strLatini.Replace("(", "( ")
        strLatini = strLatini.Replace(")", " )")

        ' iLength is measured after the punctuation spacing, so it matches the string the loop
        ' indexes.
        Dim iLength As Integer = strLatini.Length
        Dim i As Integer
        rchSorani.Clear()
        Dim endedWithNewLine As Boolean = False
        constantsOccured = False


        ' The loop runs to iLength inclusive; the final pass throws at Substring and the Catch
        ' ends it.
        For i = 0 To iLength
            bContinue = True
            Try
                Dim oneCharater As String = strLatini.Substring(i, 1)
                Dim firstOfPair As String
                Dim nextLetter As String

                ' A vowel followed by another vowel is only recorded for highlighting; i is moved
                ' back so neither letter is consumed. Example: kaa records aa and still writes
                ' both letters.
                If kurdishVowel.Contains(oneCharater) Then
                    firstOfPair = oneCharater

                    i += 1
                    Try
                        oneCharater = strLatini.Substring(i, 1)
                        If kurdishVowel.Contains(oneCharater) Then
                            checkVowels(firstOfPair, oneCharater)
                        End If
                    Catch ex As Exception
                    End Try

                    i -= 1
                    oneCharater = strLatini.Substring(i, 1)

                End If

                ' A line feed is written as linebreak, an LF plus a space. i moves to the first
                ' character of the next line, which gets the vowel-pair check here and word-start
                ' handling through endedWithNewLine.
                If oneCharater.Equals(vbLf) Then
                    bContinue = False
                    endedWithNewLine = True
                    rchSorani.AppendText(latinSoraniPits.Item("linebreak"))
                    i = i + 1
                    oneCharater = strLatini.Substring(i, 1)

                    If kurdishVowel.Contains(oneCharater) Then
                        firstOfPair = oneCharater
                        i += 1
                        Try
                            oneCharater = strLatini.Substring(i, 1)
                            If kurdishVowel.Contains(oneCharater) Then
                                checkVowels(firstOfPair, oneCharater)
                            End If
                        Catch ex As Exception
                        End Try

                        i -= 1
                        oneCharater = strLatini.Substring(i, 1)
                    End If
                End If

                ' Word start, at index 0 or after a line break. An opening doubled consonant such
                ' as bb is recorded by checkConstants. l and h are not in _kurdishConstants, so ll
                ' and hh are never recorded.
                If i.Equals(0) Or endedWithNewLine Then
                    If _kurdishConstants.Contains(oneCharater) Then
                        firstOfPair = oneCharater
                        i += 1

                        Try
                            oneCharater = strLatini.Substring(i, 1)
                            If _kurdishConstants.Contains(oneCharater) Then
                                checkConstants(firstOfPair, oneCharater)
                            End If
                        Catch ex As Exception
                        End Try

                        i -= 1
                        oneCharater = strLatini.Substring(i, 1)
                    End If

                    endedWithNewLine = False
                    ' An opening vowel or ' is written in its word-start form, and i moves to the
                    ' next character, which oneCharater is re-read to below. Example: for av, ئا
                    ' is written at i = 0. The Else branch then sets bContinue True, and
                    ' foreignLetters writes ڤ for v in the same pass.
                    Select Case oneCharater
                        Case "a"
                            rchSorani.AppendText(latinSoraniPits.Item("_a"))
                            bContinue = False
                            i += 1
                        Case "e"
                            rchSorani.AppendText(latinSoraniPits.Item("_e"))
                            bContinue = False
                            i += 1
                        Case "i"
                            rchSorani.AppendText(latinSoraniPits.Item("_i"))
                            bContinue = False
                            i += 1
                        Case "ê"
                            rchSorani.AppendText(latinSoraniPits.Item("_ê"))
                            bContinue = False
                            i += 1
                        Case "î"
                            rchSorani.AppendText(latinSoraniPits.Item("_î"))
                            bContinue = False
                            i += 1
                        Case "û"
                            rchSorani.AppendText(latinSoraniPits.Item("_û"))
                            bContinue = False
                            i += 1
                        Case "o"
                            rchSorani.AppendText(latinSoraniPits.Item("_o"))
                            bContinue = False
                            i += 1
                        Case "u"
                            rchSorani.AppendText(latinSoraniPits.Item("_u"))
                            bContinue = False
                            i += 1
                        ' An opening r, single or doubled, becomes ڕ; a doubled one consumes both
                        ' letters.
                        Case "r"
                            If oneCharater.Equals("r") Then
                                i += 1
                                nextLetter = strLatini.Substring(i, 1)
                                If nextLetter.Equals("r") Then
                                    bContinue = False
                                    i += 1
                                    rchSorani.AppendText(latinSoraniPits.Item("_r"))
                                Else
                                    bContinue = False
                                    rchSorani.AppendText(latinSoraniPits.Item("_r"))
                                End If

                            End If
                        Case "'"
                            rchSorani.AppendText(latinSoraniPits.Item("_'"))
                            bContinue = False
                            i += 1
                    End Select

                    oneCharater = strLatini.Substring(i, 1)
                End If

                ' A space followed by a vowel, r or ' writes the space and the word-start form,
                ' and i ends on that letter so it is not written again. For any other letter, Case
                ' Else and the increment below cancel out. i stays on the space, and the fallback
                ' writes the space itself.
                If oneCharater.Equals(" ") AndAlso bContinue AndAlso i <> 0 Then

                    Dim CurrentChar As String
                    Dim NextCharacter As String
                    Dim ThirdCharacter As String
                    NextCharacter = strLatini.Substring(i + 1, 1)

                    Select Case NextCharacter
                        Case "a"
                            bContinue = False
                            rchSorani.AppendText(latinSoraniPits.Item(" "))
                            rchSorani.AppendText(latinSoraniPits.Item("_a"))
                        Case "e"
                            bContinue = False
                            rchSorani.AppendText(latinSoraniPits.Item(" "))
                            rchSorani.AppendText(latinSoraniPits.Item("_e"))
                        Case "r"
                            If NextCharacter.Equals("r") And bContinue Then
                                i += 1
                                nextLetter = strLatini.Substring(i, 1)
                                If nextLetter.Equals("r") Then
                                    bContinue = False
                                    rchSorani.AppendText(latinSoraniPits.Item(" "))
                                    rchSorani.AppendText(latinSoraniPits.Item("_r"))
                                Else
                                    i -= 1
                                    bContinue = False
                                    rchSorani.AppendText(latinSoraniPits.Item(" "))
                                    rchSorani.AppendText(latinSoraniPits.Item("_r"))
                                End If

                            End If
                        Case "û"
                            bContinue = False
                            rchSorani.AppendText(latinSoraniPits.Item(" "))
                            rchSorani.AppendText(latinSoraniPits.Item("_û"))
                        Case "i"
                            bContinue = False
                            rchSorani.AppendText(latinSoraniPits.Item(" "))
                            rchSorani.AppendText(latinSoraniPits.Item("_i"))
                        Case "ê"
                            bContinue = False
                            rchSorani.AppendText(latinSoraniPits.Item(" "))
                            rchSorani.AppendText(latinSoraniPits.Item("_ê"))
                        Case "î"
                            bContinue = False
                            rchSorani.AppendText(latinSoraniPits.Item(" "))
                            rchSorani.AppendText(latinSoraniPits.Item("_î"))
                        Case "o"
                            bContinue = False
                            rchSorani.AppendText(latinSoraniPits.Item(" "))
                            rchSorani.AppendText(latinSoraniPits.Item("_o"))
                            bContinue = False
                        ' A lone u between spaces is written as و, its plain mapping; a u that
                        ' starts a longer word gets the ئو form.
                        Case "u"
                            bContinue = False
                            CurrentChar = strLatini.Substring(i, 1)
                            ThirdCharacter = strLatini.Substring(i + 2, 1)

                            If CurrentChar.Equals(" ") And ThirdCharacter.Equals(" ") Then
                                rchSorani.AppendText(latinSoraniPits.Item(" "))
                                rchSorani.AppendText(latinSoraniPits.Item("u"))
                                bContinue = False
                            Else
                                rchSorani.AppendText(latinSoraniPits.Item(" "))

                                rchSorani.AppendText(latinSoraniPits.Item("_u"))
                                bContinue = False
                            End If
                        Case "'"
                            bContinue = False
                            rchSorani.AppendText(latinSoraniPits.Item(" "))
                            rchSorani.AppendText(latinSoraniPits.Item("_'"))
                        Case Else
                            bContinue = True
                            i -= 1
                    End Select
                    i += 1
                    oneCharater = strLatini.Substring(i, 1)

                    ' The letter the space led to gets the same vowel-pair check as elsewhere,
                    ' with i restored afterwards.
                    If kurdishVowel.Contains(oneCharater) Then
                        firstOfPair = oneCharater
                        i += 1
                        Try
                            oneCharater = strLatini.Substring(i, 1)
                            If kurdishVowel.Contains(oneCharater) Then
                                checkVowels(firstOfPair, oneCharater)
                            End If
                        Catch ex As Exception
                        End Try
                        i -= 1
                    End If

                    ' For a consonant after the space, that consonant and the letter after it go
                    ' to checkConstants, so a word-initial doubled consonant is recorded. i and
                    ' oneCharater end where they were before this block.
                    If _kurdishConstants.Contains(NextCharacter) Then
                        firstOfPair = NextCharacter
                        i += 1
                        Try
                            oneCharater = strLatini.Substring(i + 1, 1)
                            If _kurdishConstants.Contains(oneCharater) Then
                                checkConstants(firstOfPair, oneCharater)
                            End If
                        Catch ex As Exception
                        End Try
                        i -= 1
                        oneCharater = strLatini.Substring(i, 1)

                    End If

                Else
                    bContinue = True
                End If

                ' Inside a word, rr becomes ڕ with both letters consumed, and a single r becomes
                ' ر. An r that is the last character reaches the Catch and is written as ر.
                If bContinue Then
                    If oneCharater.Equals("r") And bContinue Then
                        i += 1
                        Try
                            oneCharater = strLatini.Substring(i, 1)
                            If oneCharater.Equals("r") Then
                                bContinue = False
                                rchSorani.AppendText(latinSoraniPits.Item("_r"))
                                GoTo GoNext
                            Else
                                i -= 1
                                rchSorani.AppendText(latinSoraniPits.Item("r"))
                                GoTo GoNext
                            End If
                        Catch ex As Exception
                            rchSorani.AppendText(latinSoraniPits.Item("r"))
                            GoTo GoNext
                        End Try
                    End If

                    oneCharater = strLatini.Substring(i, 1)
                    ' foreignLetters writes the character, possibly together with the next one,
                    ' and returns the index of the last character it used.
                    i = foreignLetters(oneCharater, i, strLatini)
                End If
GoNext:

            Catch e As Exception
            End Try
        Next
        ' Highlighting runs once, after the whole text is converted; then the save button is
        ' brought forward and shown.
        printTheErrors()
        btnSave.BringToFront()
        btnSave.Visible = True
    End Sub


    ''' <summary>
    ''' Handles the Latin pairs ll, hh, gh and îy, writing ڵ, ح, غ and ی. It returns i one higher so
    ''' the loop skips the second letter, and sets bContinue False so the fallback does not also
    ''' write the first letter. Otherwise the character at the unchanged i goes through
    ''' latinSoraniPits. Example: gh at i = 3 writes غ and returns 4.
    ''' </summary>
    Private Function foreignLetters(ByRef onePit As String, ByVal i As Integer, ByVal str As String) As Integer

        Try
            If onePit.Equals("l") Then
                i += 1
                onePit = str.Substring(i, 1)
                If onePit.Equals("l") Then
                    bContinue = False
                    rchSorani.AppendText(latinSoraniPits.Item("_l"))
                Else
                    i -= 1
                    onePit = str.Substring(i, 1)
                End If
            End If
        Catch ex As Exception
            i -= 1
        End Try

        Try
            If onePit.Equals("h") Then
                i += 1
                onePit = str.Substring(i, 1)
                If onePit.Equals("h") Then
                    bContinue = False
                    rchSorani.AppendText(latinSoraniPits.Item("_h"))
                Else
                    i -= 1
                    onePit = str.Substring(i, 1)
                End If
            End If
        Catch ex As Exception
            i -= 1
        End Try

        Try
            If onePit.Equals("g") Then
                i += 1
                onePit = str.Substring(i, 1)
                If onePit.Equals("h") Then
                    bContinue = False
                    rchSorani.AppendText(latinSoraniPits.Item("_gh"))
                Else
                    i -= 1
                    onePit = str.Substring(i, 1)
                End If
            End If
        Catch ex As Exception
            i -= 1
        End Try

        Try
            If onePit.Equals("î") Then
                i += 1
                onePit = str.Substring(i, 1)
                If onePit.Equals("y") Then
                    bContinue = False
                    rchSorani.AppendText(latinSoraniPits.Item("y"))
                Else
                    i -= 1
                    onePit = str.Substring(i, 1)
                End If
            End If
        Catch ex As Exception
            i -= 1
        End Try

        ' ' is written in its word-start form ع; any other unconsumed character uses the plain map
        ' at the current i.
        If onePit.Equals("'") And bContinue Then
            rchSorani.AppendText(latinSoraniPits.Item("_'"))

        ElseIf bContinue Then
            onePit = str.Substring(i, 1)
            rchSorani.AppendText(latinSoraniPits.Item(onePit))
        End If

        Return i

    End Function

    ''' <summary>
    ''' Only when no vowel or consonant pair was recorded and starting_û is False is the whole input
    ''' recoloured black, which clears marks from an earlier run. Each recorded vowel pair is then
    ''' coloured red.
    ''' </summary>
    Private Sub printTheErrors()
        Dim result As String
        Try
            If vowelsOccured = False Then
                If constantsOccured = False Then
                    If starting_û = False Then
                        rchLatini.Focus()
                        rchLatini.Select(0, rchLatini.TextLength)
                        rchLatini.SelectionColor = Color.Black
                    End If
                End If
            End If


            ' The values are the two-letter vowel strings. Doubled consonants are recorded but not
            ' highlighted here.
            For Each result In errorsTwoVowels.Values
                FindHighlight(result, Color.Red, True, True)

            Next

        Catch ex As Exception
        End Try

    End Sub

    Public Sub FindHighlight(ByVal SearchText As String, ByVal HighlightColor As Color, ByVal MatchCase As Boolean, ByVal WholeWords As Boolean)
        'Find the highlited text and color it
        Dim findIndex As Integer
        Dim findOptions As RichTextBoxFinds


        Try
            ' Layout is suspended while the selections change and resumed after the loop.
            Me.SuspendLayout()

            ' Each round moves the search start forward by the length of the text, independent of
            ' where the last match was. The loop ends at the first round that finds nothing at or
            ' after the start.
            Dim searchStartStart As Integer = 0

            If SearchText Is Nothing Then
                Exit Sub
            End If

            Dim searchTextLength As Integer = SearchText.Length

            Do
                ' Find returns the index of the match, or -1 when nothing more is found. Mono's
                ' Find does not select the match, so it is selected here before it is coloured.
                findIndex = rchLatini.Find(SearchText, searchStartStart, findOptions)
                If findIndex > -1 Then
                    rchLatini.Select(findIndex, searchTextLength)
                    rchLatini.SelectionColor = HighlightColor
                End If
                searchStartStart = searchStartStart + searchTextLength
            Loop While (findIndex > -1)
            Me.ResumeLayout()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Writes a space and the word-start form for the character after a space, and clears
    ''' bContinue. For any other character it sets bContinue and steps i back one. i is ByRef, so
    ''' the caller's variable changes and is also returned.
    ''' </summary>
    Private Function _starting_point(ByRef onePit As String, ByRef i As Integer) As Integer
        Try
            Select Case onePit
                Case "a"
                    bContinue = False
                    rchSorani.AppendText(latinSoraniPits.Item(" "))
                    rchSorani.AppendText(latinSoraniPits.Item("_a"))
                Case "e"
                    bContinue = False
                    rchSorani.AppendText(latinSoraniPits.Item(" "))
                    rchSorani.AppendText(latinSoraniPits.Item("_e"))
                Case "r"
                    bContinue = False
                    rchSorani.AppendText(latinSoraniPits.Item(" "))
                    rchSorani.AppendText(latinSoraniPits.Item("_r"))
                Case "û"
                    bContinue = False
                    rchSorani.AppendText(latinSoraniPits.Item(" "))
                    rchSorani.AppendText(latinSoraniPits.Item("_û"))
                Case "i"
                    bContinue = False
                    rchSorani.AppendText(latinSoraniPits.Item(" "))
                    rchSorani.AppendText(latinSoraniPits.Item("_i"))
                Case "ê"
                    bContinue = False
                    rchSorani.AppendText(latinSoraniPits.Item(" "))
                    rchSorani.AppendText(latinSoraniPits.Item("_ê"))
                Case "î"
                    bContinue = False
                    rchSorani.AppendText(latinSoraniPits.Item(" "))
                    rchSorani.AppendText(latinSoraniPits.Item("_î"))
                Case "o"
                    bContinue = False
                    rchSorani.AppendText(latinSoraniPits.Item(" "))
                    rchSorani.AppendText(latinSoraniPits.Item("_o"))
                    bContinue = False
                Case "u"
                    bContinue = False
                    rchSorani.AppendText(latinSoraniPits.Item(" "))
                    rchSorani.AppendText(latinSoraniPits.Item("_u"))
                    bContinue = False
                Case "'"
                    bContinue = False
                    rchSorani.AppendText(latinSoraniPits.Item(" "))
                    rchSorani.AppendText(latinSoraniPits.Item("_'"))
                Case Else
                    bContinue = True
                    i -= 1
            End Select
        Catch ex As Exception
        End Try
        Return i
    End Function

    ''' <summary>
    ''' Writes the word-start form, without a leading space, for an opening vowel, r or ', clears
    ''' bContinue and advances i. Any other character leaves i and bContinue unchanged.
    ''' </summary>
    Private Function starting_point(ByRef onePit As String, ByRef i As Integer) As Integer
        Try
            Select Case onePit
                Case "a"
                    rchSorani.AppendText(latinSoraniPits.Item("_a"))
                    bContinue = False
                    i += 1
                Case "e"
                    rchSorani.AppendText(latinSoraniPits.Item("_e"))
                    bContinue = False
                    i += 1
                Case "i"
                    rchSorani.AppendText(latinSoraniPits.Item("_i"))
                    bContinue = False
                    i += 1
                Case "ê"
                    rchSorani.AppendText(latinSoraniPits.Item("_ê"))
                    bContinue = False
                    i += 1
                Case "î"
                    rchSorani.AppendText(latinSoraniPits.Item("_î"))
                    bContinue = False
                    i += 1
                Case "û"
                    rchSorani.AppendText(latinSoraniPits.Item("_û"))
                    bContinue = False
                    i += 1
                Case "o"
                    rchSorani.AppendText(latinSoraniPits.Item("_o"))
                    bContinue = False
                    i += 1
                Case "u"
                    rchSorani.AppendText(latinSoraniPits.Item("_u"))
                    bContinue = False
                    i += 1
                Case "r"
                    rchSorani.AppendText(latinSoraniPits.Item("_r"))
                    bContinue = False
                    i += 1
                Case "'"
                    rchSorani.AppendText(latinSoraniPits.Item("_'"))
                    bContinue = False
                    i += 1
            End Select
        Catch ex As Exception

        End Try
        Return i
    End Function

    ''' <summary>
    ''' Latin consonants used to detect doubled consonants at a word start. l and h are left out, so
    ''' ll and hh reach foreignLetters unrecorded. ¤ is also a key.
    ''' </summary>
    Private Sub kurdishConstants()

        _kurdishConstants.Add("b", "b")
        _kurdishConstants.Add("c", "c")
        _kurdishConstants.Add("d", "d")
        _kurdishConstants.Add("f", "f")
        _kurdishConstants.Add("j", "j")
        _kurdishConstants.Add("g", "g")
        _kurdishConstants.Add("k", "k")
        _kurdishConstants.Add("m", "m")
        _kurdishConstants.Add("n", "n")
        _kurdishConstants.Add("p", "p")
        _kurdishConstants.Add("q", "q")
        _kurdishConstants.Add("r", "r")
        _kurdishConstants.Add("s", "s")
        _kurdishConstants.Add("t", "t")
        _kurdishConstants.Add("v", "v")
        _kurdishConstants.Add("w", "w")
        _kurdishConstants.Add("x", "x")
        _kurdishConstants.Add("y", "y")
        _kurdishConstants.Add("z", "z")
        _kurdishConstants.Add("¤", "¤")

    End Sub
    ''' <summary>
    ''' Maps Latin to Sorani letters. Plain keys are single input characters: e writes ه plus
    ''' ChrW(8204), and û writes two و. There is a word-start _i but no plain i key, so a mid-word i
    ''' finds no entry.
    ''' </summary>
    Private Sub latin2sorani()
        'initialize the basic pits in sorani
        latinSoraniPits.Add("a", "ا")
        latinSoraniPits.Add("b", "ب")
        latinSoraniPits.Add("c", "ج")
        latinSoraniPits.Add("d", "د")
        latinSoraniPits.Add("e", "ه" & ChrW(8204))
        latinSoraniPits.Add("f", "ف")
        latinSoraniPits.Add("j", "ژ")
        latinSoraniPits.Add("h", "ه")
        latinSoraniPits.Add("î", "ی")
        'gh = غ distinct in Kurdish languages
        latinSoraniPits.Add("g", "گ")
        latinSoraniPits.Add("k", "ک")
        latinSoraniPits.Add("l", "ل")
        latinSoraniPits.Add("m", "م")
        latinSoraniPits.Add("n", "ن")
        latinSoraniPits.Add("o", "ۆ")
        latinSoraniPits.Add("p", "پ")
        latinSoraniPits.Add("q", "ق")
        latinSoraniPits.Add("r", "ر")
        latinSoraniPits.Add("s", "س")
        latinSoraniPits.Add("t", "ت")
        latinSoraniPits.Add("u", "و")
        latinSoraniPits.Add("v", "ڤ")
        latinSoraniPits.Add("w", "و")
        latinSoraniPits.Add("x", "خ")
        latinSoraniPits.Add("y", "ی")
        latinSoraniPits.Add("z", "ز")
        latinSoraniPits.Add("ş", "ش")
        latinSoraniPits.Add("ç", "چ")
        latinSoraniPits.Add("ê", "ێ")
        latinSoraniPits.Add("û", "وو")

        latinSoraniPits.Add(" ", " ")

        ' Word-start and doubled-letter forms that startConversion and foreignLetters request by
        ' name.
        latinSoraniPits.Add("_a", "ئا")
        latinSoraniPits.Add("_û", "ئوو")
        latinSoraniPits.Add("_e", "ئه" & ChrW(8204))
        latinSoraniPits.Add("_l", "ڵ")
        latinSoraniPits.Add("_i", "ئ")
        latinSoraniPits.Add("_î", "ئی")
        latinSoraniPits.Add("_ê", "ئێ")
        latinSoraniPits.Add("_u", "ئو")
        latinSoraniPits.Add("_o", "ئۆ")
        latinSoraniPits.Add("_r", "ڕ")
        latinSoraniPits.Add("_h", "ح")
        latinSoraniPits.Add("_'", "ع")
        latinSoraniPits.Add("_gh", "غ")


        ' Digits become Arabic-Indic digits, and the comma and question mark become their Arabic
        ' forms.
        latinSoraniPits.Add("0", "٠")
        latinSoraniPits.Add("1", "١")
        latinSoraniPits.Add("2", "٢")
        latinSoraniPits.Add("3", "٣")
        latinSoraniPits.Add("4", "٤")
        latinSoraniPits.Add("5", "٥")
        latinSoraniPits.Add("6", "٦")
        latinSoraniPits.Add("7", "٧")
        latinSoraniPits.Add("8", "٨")
        latinSoraniPits.Add("9", "٩")

        latinSoraniPits.Add(".", ".")
        latinSoraniPits.Add("!", "!")
        latinSoraniPits.Add("?", "؟")
        latinSoraniPits.Add("(", "(")
        latinSoraniPits.Add(")", ")")
        latinSoraniPits.Add("_", "_")
        latinSoraniPits.Add(",", "،")
        latinSoraniPits.Add("\", "\")
        latinSoraniPits.Add("/", "/")
        latinSoraniPits.Add("&", "&")
        latinSoraniPits.Add("%", "%")
        latinSoraniPits.Add("#", "#")
        latinSoraniPits.Add("@", "@")
        latinSoraniPits.Add("*", "*")
        latinSoraniPits.Add("+", "+")
        latinSoraniPits.Add("-", "-")
        latinSoraniPits.Add(":", ":")
        latinSoraniPits.Add(";", ";")
        latinSoraniPits.Add("<", "<")
        latinSoraniPits.Add(">", ">")
        latinSoraniPits.Add("|", "|")
        latinSoraniPits.Add("$", "$")
        latinSoraniPits.Add("~", "~")
        ' linebreak keeps a space after the LF.
        latinSoraniPits.Add("linebreak", vbLf & " ")


    End Sub

    ''' <summary>
    ''' The eight Latin vowels used for the vowel-pair check.
    ''' </summary>
    Private Sub kurdish_Vowels()
        'x and q not included
        'c and ç is constants
        kurdishVowel.Add("a", "a")
        kurdishVowel.Add("e", "e")
        kurdishVowel.Add("ê", "ê")
        kurdishVowel.Add("î", "î")
        kurdishVowel.Add("i", "i")
        kurdishVowel.Add("o", "o")
        kurdishVowel.Add("u", "u")
        kurdishVowel.Add("û", "û")
    End Sub

    ''' <summary>
    ''' Records a vowel pair once per run; vowelsOccured turns True when a new pair is first added.
    ''' Example: a followed by e records ae.
    ''' </summary>
    Private Sub checkVowels(ByRef firstOne As String, ByRef secondOne As String)

        Dim twoVowels As String = firstOne & secondOne

        If Not errorsTwoVowels.Contains(twoVowels) Then
            errorsTwoVowels.Add(twoVowels, twoVowels)
            vowelsOccured = True
        End If
    End Sub

    ''' <summary>
    ''' Records only identical pairs such as bb. A second bb in the same run makes Add throw because
    ''' the key already exists. Both callers wrap the call in a Try, and constantsOccured is already
    ''' True by then.
    ''' </summary>
    Private Sub checkConstants(ByRef firstOne As String, ByRef secondOne As String)
        Dim twoConstants As String = firstOne & secondOne
        If firstOne.Equals(secondOne) Then
            errorsTwoConstants.Add(twoConstants, twoConstants)
            constantsOccured = True
        End If
    End Sub

#End Region

#Region "kurdish to latini"

    ''' <summary>
    ''' Fills SoraniLatiniPits, htOnlyAlphabet, soraniVowels and the six htWithin tables. ڕ, ڵ and ح
    ''' map to rr, ll and hh, the same doubled letters that startConversion and foreignLetters read
    ''' back as ڕ, ڵ and ح.
    ''' </summary>
    Private Sub sorani2latin()
        SoraniLatiniPits = New System.Collections.Hashtable
        htOnlyAlphabet = New System.Collections.Hashtable
        SoraniLatiniPits.Add("ا", "a")
        SoraniLatiniPits.Add("أ", "a")
        SoraniLatiniPits.Add("آ", "A")
        SoraniLatiniPits.Add("ب", "b")
        SoraniLatiniPits.Add("ج", "c")
        SoraniLatiniPits.Add("د", "d")
        ' Both ه plus ChrW(8204) and a bare ه map to e; soraniBoLatini chooses h for ه through the
        ' _h key when a letter follows.
        SoraniLatiniPits.Add("ه" & ChrW(8204), "e")
        SoraniLatiniPits.Add("ف", "f")
        SoraniLatiniPits.Add("ژ", "j")
        SoraniLatiniPits.Add("ط", "t")
        SoraniLatiniPits.Add("ة", "e")
        SoraniLatiniPits.Add("ه", "e")

        ' ی is the vowel î; _y gives the consonant y that soraniBoLatini requests at word starts.
        SoraniLatiniPits.Add("ی", "î")
        SoraniLatiniPits.Add("ي", "î")
        SoraniLatiniPits.Add("_y", "y")

        SoraniLatiniPits.Add("گ", "g")
        SoraniLatiniPits.Add("ک", "k")
        SoraniLatiniPits.Add("ك", "k")
        ' ئ maps to i. The inserted i comes from Item("i"), which hits the Latin passthrough entry
        ' further down.
        SoraniLatiniPits.Add("ئ", "i")
        SoraniLatiniPits.Add("ل", "l")
        SoraniLatiniPits.Add("م", "m")
        SoraniLatiniPits.Add("ن", "n")
        SoraniLatiniPits.Add("ۆ", "o")

        SoraniLatiniPits.Add("پ", "p")
        SoraniLatiniPits.Add("ق", "q")
        SoraniLatiniPits.Add("ر", "r")
        SoraniLatiniPits.Add("ڕ", "rr")

        SoraniLatiniPits.Add("س", "s")
        SoraniLatiniPits.Add("ت", "t")
        SoraniLatiniPits.Add("و", "u")
        SoraniLatiniPits.Add("_w", "w")
        SoraniLatiniPits.Add("ڤ", "v")
        SoraniLatiniPits.Add("خ", "x")
        SoraniLatiniPits.Add("ڵ", "ll")
        SoraniLatiniPits.Add("ز", "z")
        SoraniLatiniPits.Add("ظ", "z")
        SoraniLatiniPits.Add("ض", "z")
        SoraniLatiniPits.Add("ص", "s")
        SoraniLatiniPits.Add("ش", "ş")

        SoraniLatiniPits.Add("چ", "ç")
        SoraniLatiniPits.Add("ێ", "ê")
        SoraniLatiniPits.Add("وو", "û")

        SoraniLatiniPits.Add("ح", "hh")
        SoraniLatiniPits.Add("ع", "'")
        SoraniLatiniPits.Add("غ", "gh")
        SoraniLatiniPits.Add("_ee", "e")
        SoraniLatiniPits.Add(" ", " ")
        SoraniLatiniPits.Add(ControlChars.Quote, ControlChars.Quote)
        SoraniLatiniPits.Add("١", "1")
        SoraniLatiniPits.Add("٢", "2")
        SoraniLatiniPits.Add("٣", "3")
        SoraniLatiniPits.Add("٤", "4")
        SoraniLatiniPits.Add("٥", "5")
        SoraniLatiniPits.Add("٦", "6")
        SoraniLatiniPits.Add("٧", "7")
        SoraniLatiniPits.Add("٨", "8")
        SoraniLatiniPits.Add("٩", "9")
        SoraniLatiniPits.Add("٠", "0")
        SoraniLatiniPits.Add("ئا", "a")
        SoraniLatiniPits.Add("ئوو", "_û")
        SoraniLatiniPits.Add("ئه" & ChrW(8204), "e")
        SoraniLatiniPits.Add("ها", "h")
        SoraniLatiniPits.Add("_h", "h")


        SoraniLatiniPits.Add("،", ",")
        SoraniLatiniPits.Add(".", ".")
        SoraniLatiniPits.Add("(", "(")
        SoraniLatiniPits.Add(")", ")")
        SoraniLatiniPits.Add("/", "/")
        SoraniLatiniPits.Add("ـ", "ـ")
        SoraniLatiniPits.Add("_", "_")
        SoraniLatiniPits.Add("-", "-")
        SoraniLatiniPits.Add("*", "*")
        SoraniLatiniPits.Add("@", "@")
        SoraniLatiniPits.Add("£", "£")
        SoraniLatiniPits.Add("&", "&")
        SoraniLatiniPits.Add("¤", "¤")
        SoraniLatiniPits.Add("{", "{")
        SoraniLatiniPits.Add("}", "}")
        SoraniLatiniPits.Add("\", "\")
        SoraniLatiniPits.Add("´", "´")
        SoraniLatiniPits.Add("[", "[")
        SoraniLatiniPits.Add("]", "]")
        SoraniLatiniPits.Add("#", "#")
        SoraniLatiniPits.Add("€", "€")
        SoraniLatiniPits.Add(">", ">")
        SoraniLatiniPits.Add("<", "<")
        SoraniLatiniPits.Add("|", "|")
        SoraniLatiniPits.Add("~", "~")
        SoraniLatiniPits.Add("å", "å")
        SoraniLatiniPits.Add("Å", "Å")
        SoraniLatiniPits.Add("Ä", "Ä")
        SoraniLatiniPits.Add("Ö", "Ö")
        SoraniLatiniPits.Add("ö", "ö")
        SoraniLatiniPits.Add("%", "%")
        SoraniLatiniPits.Add("+", "+")
        SoraniLatiniPits.Add("؛", ";")
        SoraniLatiniPits.Add(":", ":")
        SoraniLatiniPits.Add("؟", "?")
        SoraniLatiniPits.Add("!", "!")

        ' Latin letters, digits and marks map to themselves, so mixed text passes through. This is
        ' also what lets soraniBoLatini write i, e and r by asking for those Latin keys.
        SoraniLatiniPits.Add("a", "a")
        SoraniLatiniPits.Add("A", "A")
        SoraniLatiniPits.Add("b", "b")
        SoraniLatiniPits.Add("B", "B")
        SoraniLatiniPits.Add("c", "c")
        SoraniLatiniPits.Add("C", "C")
        SoraniLatiniPits.Add("d", "d")
        SoraniLatiniPits.Add("D", "D")
        SoraniLatiniPits.Add("e", "e")
        SoraniLatiniPits.Add("E", "E")
        SoraniLatiniPits.Add("f", "f")
        SoraniLatiniPits.Add("F", "F")
        SoraniLatiniPits.Add("g", "g")
        SoraniLatiniPits.Add("G", "G")
        SoraniLatiniPits.Add("h", "h")
        SoraniLatiniPits.Add("H", "H")
        SoraniLatiniPits.Add("i", "i")
        SoraniLatiniPits.Add("I", "I")
        SoraniLatiniPits.Add("j", "j")
        SoraniLatiniPits.Add("J", "J")
        SoraniLatiniPits.Add("k", "k")
        SoraniLatiniPits.Add("K", "K")
        SoraniLatiniPits.Add("l", "l")
        SoraniLatiniPits.Add("L", "L")
        SoraniLatiniPits.Add("m", "m")
        SoraniLatiniPits.Add("M", "M")
        SoraniLatiniPits.Add("n", "n")
        SoraniLatiniPits.Add("N", "N")
        SoraniLatiniPits.Add("o", "o")
        SoraniLatiniPits.Add("O", "O")
        SoraniLatiniPits.Add("p", "p")
        SoraniLatiniPits.Add("P", "P")
        SoraniLatiniPits.Add("q", "q")
        SoraniLatiniPits.Add("Q", "Q")
        SoraniLatiniPits.Add("r", "r")
        SoraniLatiniPits.Add("R", "R")
        SoraniLatiniPits.Add("s", "s")
        SoraniLatiniPits.Add("S", "S")
        SoraniLatiniPits.Add("t", "t")
        SoraniLatiniPits.Add("T", "T")
        SoraniLatiniPits.Add("u", "u")
        SoraniLatiniPits.Add("U", "U")
        SoraniLatiniPits.Add("v", "v")
        SoraniLatiniPits.Add("V", "V")
        SoraniLatiniPits.Add("w", "w")
        SoraniLatiniPits.Add("W", "W")
        SoraniLatiniPits.Add("x", "x")
        SoraniLatiniPits.Add("X", "X")
        SoraniLatiniPits.Add("y", "y")
        SoraniLatiniPits.Add("Y", "Y")
        SoraniLatiniPits.Add("z", "z")
        SoraniLatiniPits.Add("Z", "Z")

        SoraniLatiniPits.Add("ê", "ê")
        SoraniLatiniPits.Add("Ê", "Ê")
        SoraniLatiniPits.Add("î", "î")
        SoraniLatiniPits.Add("Î", "Î")
        SoraniLatiniPits.Add("Û", "Û")
        SoraniLatiniPits.Add("û", "û")
        SoraniLatiniPits.Add("ş", "ş")
        SoraniLatiniPits.Add("Ş", "Ş")
        SoraniLatiniPits.Add("ç", "ç")
        SoraniLatiniPits.Add("Ç", "Ç")
        SoraniLatiniPits.Add("0", "0")
        SoraniLatiniPits.Add("1", "1")
        SoraniLatiniPits.Add("2", "2")
        SoraniLatiniPits.Add("3", "3")
        SoraniLatiniPits.Add("4", "4")
        SoraniLatiniPits.Add("5", "5")
        SoraniLatiniPits.Add("6", "6")
        SoraniLatiniPits.Add("7", "7")
        SoraniLatiniPits.Add("8", "8")
        SoraniLatiniPits.Add("9", "9")
        SoraniLatiniPits.Add("bre", vbCrLf & " ")

        ' Letters that can take the end-of-word i. ا is not in this table; ی and و are, but
        ' soraniVowels blocks them in that rule.
        htOnlyAlphabet.Add("ب", "ب")
        htOnlyAlphabet.Add("ج", "ج")
        htOnlyAlphabet.Add("د", "د")
        htOnlyAlphabet.Add("ف", "ف")
        htOnlyAlphabet.Add("ژ", "ژ")
        htOnlyAlphabet.Add("ی", "ی")

        htOnlyAlphabet.Add("گ", "گ")
        htOnlyAlphabet.Add("ک", "ک")
        htOnlyAlphabet.Add("ك", "ك")
        htOnlyAlphabet.Add("ل", "ل")
        htOnlyAlphabet.Add("م", "م")
        htOnlyAlphabet.Add("ن", "ن")

        htOnlyAlphabet.Add("پ", "پ")
        htOnlyAlphabet.Add("ق", "ق")

        htOnlyAlphabet.Add("س", "س")

        htOnlyAlphabet.Add("ت", "ت")
        htOnlyAlphabet.Add("و", "و")
        htOnlyAlphabet.Add("ڤ", "ف")
        htOnlyAlphabet.Add("خ", "خ")

        htOnlyAlphabet.Add("ز", "ز")
        htOnlyAlphabet.Add("ش", "ش")
        htOnlyAlphabet.Add("چ", "چ")
        htOnlyAlphabet.Add("ح", "ح")

        soraniVowels = New System.Collections.Hashtable
        soraniVowels.Add("ا", "ا")
        soraniVowels.Add("ۆ", "ۆ")
        soraniVowels.Add("ه", "ه")
        soraniVowels.Add("ێ", "ێ")
        soraniVowels.Add("و", "و")
        soraniVowels.Add("ی", "ی")

        ' Letters after گ. Only the keys count, so the ڕ value on the ر entry has no effect.
        htWithinG = New System.Collections.Hashtable
        htWithinG.Add("چ", "چ")
        htWithinG.Add("ر", "ڕ")
        htWithinG.Add("ز", "ز")
        htWithinG.Add("س", "س")
        htWithinG.Add("ژ", "ژ")
        htWithinG.Add("ش", "ش")
        htWithinG.Add("ف", "ف")
        htWithinG.Add("ڤ", "ڤ")
        htWithinG.Add("ل", "ل")
        htWithinG.Add("ڵ", "ڵ")

        htWithinK = New System.Collections.Hashtable
        htWithinK.Add("پ", "پ")
        htWithinK.Add("ت", "ت")
        htWithinK.Add("چ", "چ")
        htWithinK.Add("ڕ", "ڕ")
        htWithinK.Add("ز", "ز")
        htWithinK.Add("ش", "ش")
        htWithinK.Add("ف", "ف")
        htWithinK.Add("ل", "ل")
        htWithinK.Add("ڵ", "ڵ")
        htWithinK.Add("ر", "ر")

        htWithinB = New System.Collections.Hashtable
        htWithinB.Add("ب", "ب")
        htWithinB.Add("چ", "چ")
        htWithinB.Add("خ", "خ")
        htWithinB.Add("ڕ", "ڕ")
        htWithinB.Add("ر", "ر")
        htWithinB.Add("ز", "ز")
        htWithinB.Add("س", "س")
        htWithinB.Add("ژ", "ژ")
        htWithinB.Add("ڤ", "ڤ")
        htWithinB.Add("ک", "ک")
        htWithinB.Add("ك", "ك")
        htWithinB.Add("ل", "ل")
        htWithinB.Add("ڵ", "ڵ")
        htWithinB.Add("ت", "ت")

        htWithinp = New System.Collections.Hashtable
        htWithinp.Add("ت", "ت")
        htWithinp.Add("چ", "چ")
        htWithinp.Add("خ", "خ")
        htWithinp.Add("ڕ", "ڕ")
        htWithinp.Add("ر", "ر")
        htWithinp.Add("س", "س")
        htWithinp.Add("ش", "ش")
        htWithinp.Add("ڤ", "ڤ")
        htWithinp.Add("ل", "ل")
        htWithinp.Add("ڵ", "ڵ")

        htWithinX = New System.Collections.Hashtable
        htWithinX.Add("ز", "ز")
        htWithinX.Add("س", "س")
        htWithinX.Add("ژ", "ژ")
        htWithinX.Add("ڤ", "ڤ")
        htWithinX.Add("ڵ", "ڵ")
        htWithinX.Add("ش", "ش")
        htWithinX.Add("و", "و")

        ' Letters after د. و is included, so دو alone as a word is written diu, and FindAndReplace
        ' later turns iu into u, giving du.
        htWithinD = New System.Collections.Hashtable
        htWithinD.Add("ڕ", "ڕ")
        htWithinD.Add("ر", "ر")
        htWithinD.Add("ز", "ز")
        htWithinD.Add("ك", "ك")
        htWithinD.Add("ک", "ک")
        htWithinD.Add("خ", "خ")
        htWithinD.Add("ل", "ل")
        htWithinD.Add("ژ", "ژ")
        htWithinD.Add("ڵ", "ڵ")
        htWithinD.Add("ش", "ش")
        htWithinD.Add("و", "و")

    End Sub

#End Region

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        soraniBoLatini()
    End Sub

    ''' <summary>
    ''' Any edit makes the last result stale: the convert button is offered again and save is hidden
    ''' until the next conversion.
    ''' </summary>
    Private Sub rchLatini_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rchLatini.TextChanged
        btnSorani2Latini.Visible = True
        btnSave.Visible = False
    End Sub

    ''' <summary>
    ''' The error tables and flags are cleared before startConversion because checkVowels and
    ''' checkConstants only ever add to them. isSoraniLatini records which output box save should
    ''' write.
    ''' </summary>
    Private Sub btnSorani2Latini_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSorani2Latini.Click
        btnSorani2Latini.Visible = False
        btnSave.Visible = True
        If rdoLatiniSorani.Checked Then
            constantsOccured = False
            vowelsOccured = False
            starting_û = False
            errorsTwoVowels.Clear()
            errorsTwoConstants.Clear()
            Call startConversion()
            isSoraniLatini = False
        Else
            isSoraniLatini = True
            Call soraniBoLatini()
        End If
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        Me.Close()

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        save()
    End Sub

    Private Sub rdoSoraniLatini_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoSoraniLatini.CheckedChanged
        lblSL.Visible = True
        lblLatSo.Visible = False
        pnlPit.Visible = False
    End Sub

    Private Sub tlbpitekan_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs)

    End Sub

    Private Sub banner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles banner.Click

    End Sub

    ''' <summary>
    ''' Opens a web page through Process.Start; any failure is reported in an error message box.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            System.Diagnostics.Process.Start("http://www.bridavo.example/Elviro")
        Catch ex As Exception
            MessageBox.Show("Could not open page www.bridavo.example. Please, check your internet connection!", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' This form is hidden, not closed, so it stays loaded while the help form is shown.
    ''' </summary>
    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        Me.Hide()
        Dim helpForm As New help
        helpForm.Show()
    End Sub

    ''' <summary>
    ''' A key press in the Sorani input makes the last result stale in the same way as an edit to
    ''' rchLatini.
    ''' </summary>
    Private Sub textbox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles textbox1.KeyPress
        btnSorani2Latini.Visible = True
        btnSave.Visible = False
    End Sub

End Class
