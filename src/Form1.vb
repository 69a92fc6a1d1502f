' Runs a Windows Forms text tool in which each label, button or menu click reads TextBox, usually
' as its Lines array, builds a new string and hands it to Store. Store saves the old text in
' LastText so Undo can restore one step back. lblSplit and the two Regroup methods set LastText
' themselves or via Store(TextBox.Text) before assigning TextBox.Text directly. The separator menu
' handlers share state with OneLine_Click through QuotedAndCommaSeparated and the visibility of
' OneLineFieldSeparator. The select and replace panels appear and hide as their text boxes change.
Imports System.Text.RegularExpressions


Public Class Form1

    ''' <summary>
    ''' Collapses each run of whitespace inside every line to one space while keeping the line
    ''' breaks, so "  a\t b" becomes " a b"; ends are shortened to one space, not removed.
    ''' </summary>
    Private Sub CompressBlanks_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCompressBlanks.Click
        Dim newText As String = String.Empty
        Dim lines() As String = TextBox.Lines
        For iLine As Integer = 0 To lines.Length - 1
            ' The CRLF goes before every line but the first, so the result has no trailing line
            ' break added.
            If iLine > 0 Then newText += ChrW(13) + ChrW(10)
            newText += System.Text.RegularExpressions.Regex.Replace(lines(iLine), "\s+", " ")
        Next
        Store(newText)
    End Sub

    Private Sub LRTrim_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLRTrim.Click
        Dim newText As String = String.Empty
        Dim lines() As String = TextBox.Lines
        For iLine As Integer = 0 To lines.Length - 1
            If iLine > 0 Then newText += ChrW(13) + ChrW(10)
            newText += lines(iLine).Trim
        Next
        Store(newText)
    End Sub
    Private Sub Clear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblClear.Click
        Store(String.Empty)
    End Sub

    ''' <summary>
    ''' Undo does not call Store, so LastText is left unchanged and a second Undo shows the same
    ''' text again.
    ''' </summary>
    Private Sub Undo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUndo.Click
        TextBox.Text = LastText
    End Sub

    Private Sub ToLower_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblToLower.Click
        Store(TextBox.Text.ToLower)
    End Sub

    Private Sub ToUpper_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblToUpper.Click
        Store(TextBox.Text.ToUpper)
    End Sub

    ''' <summary>
    ''' Joins the non-blank lines into one line, using the custom separator when that box is shown,
    ''' "', '" in quoted mode, or a single space otherwise.
    ''' </summary>
    Private Sub OneLine_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl1Line.Click
        Dim newText As String = String.Empty
        Dim lines() As String = TextBox.Lines
        Dim fieldSeparator As String = ChrW(32)
        If Me.OneLineFieldSeparator.Visible Then
            fieldSeparator = Me.OneLineFieldSeparator.Text
        ElseIf QuotedAndCommaSeparated Then
            fieldSeparator = "', '"
        End If
        For iLine As Integer = 0 To lines.Length - 1
            ' A nonzero trimmed length counts as True, so lines of only whitespace are skipped,
            ' but kept lines are appended untrimmed.
            If lines(iLine).Trim.Length Then
                ' The separator goes only between kept lines, so skipped blank lines never leave
                ' doubled separators.
                If newText.Length Then
                    newText += fieldSeparator
                End If
                newText += lines(iLine)
            End If
        Next
        ' For example, "a", "b" in quoted mode becomes 'a', 'b'.
        If QuotedAndCommaSeparated Then newText = "'" + newText + "'"
        Store(newText)
    End Sub

    Private Sub lblRemoveBlankLines_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblRemoveBlankLines.Click
        Dim newText As String = String.Empty
        Dim lines() As String = TextBox.Lines
        For iLine As Integer = 0 To lines.Length - 1
            ' A line is kept only if it has a non-whitespace character, so a line holding only
            ' spaces counts as blank.
            If Regex.Match(lines(iLine), "\S").Success Then
                If newText.Length Then newText += ChrW(13) + ChrW(10)
                newText += lines(iLine)
            End If
        Next
        Store(newText)
    End Sub

    ''' <summary>
    ''' Keeps only the lines in which the trimmed tbSelect text, used as a regular expression,
    ''' matches anywhere.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        Dim newText As String = String.Empty
        Dim bx As String = tbSelect.Text.Trim
        Dim lines() As String = TextBox.Lines
        ' A pattern that does not parse, such as "f(x", is reported and the text is kept.
        Try
            ' The match result is discarded; the call only makes the pattern parse before any line
            ' is touched.
            Regex.Match(String.Empty, bx)
        Catch ex As ArgumentException
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, PkgName)
            Exit Sub
        End Try
        For iLine As Integer = 0 To lines.Length - 1
            If Regex.Match(lines(iLine), bx).Success Then
                If newText.Length Then newText += ChrW(13) + ChrW(10)
                newText += lines(iLine)
            End If
        Next
        Store(newText)
        ' Clearing tbSelect fires tbSelect_TextChanged, which hides btnSelect again.
        tbSelect.Clear()
    End Sub

    Private Sub tbSelect_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSelect.TextChanged
        btnSelect.Visible = tbSelect.Text.Trim.Length > 0
    End Sub
    Private Sub lblSort_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSort.Click
        Dim newText As String = String.Empty
        Dim lines() As String = TextBox.Lines
        ' The default string comparer is culture-sensitive, so the order follows the current
        ' culture rather than raw character codes.
        Array.Sort(Of String)(lines)
        newText = Join(lines, ChrW(13) + ChrW(10))
        Store(newText)
    End Sub

    ''' <summary>
    ''' Single-slot undo: the current text must be saved before it is overwritten, and each call
    ''' replaces the previous saved copy.
    ''' </summary>
    Private Sub Store(ByVal newText As String)
        LastText = TextBox.Text
        TextBox.Text = newText
    End Sub

    Private Sub lblReverse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblReverse.Click
        Dim newText As String = String.Empty
        Dim lines() As String = TextBox.Lines
        ' Reverses the order of the lines, not the characters within them.
        Array.Reverse(lines)
        newText = Join(lines, ChrW(13) + ChrW(10))
        Store(newText)
    End Sub

    ''' <summary>
    ''' Narrows the double-click selection to its first run of non-whitespace and copies that word
    ''' into tbSelect. A selection "foo " starting at 10 gives Index 0 and Length 3, so 10 to 13 is
    ''' selected. With no word, the failed match has Length 0 and an empty Value, so tbSelect is
    ''' emptied and hidden.
    ''' </summary>
    Private Sub TextBox_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox.DoubleClick
        Dim mWord As Match = Nothing
        If TextBox.SelectionLength > 0 Then
            mWord = Regex.Match(TextBox.SelectedText, "\S+")
            TextBox.Select(TextBox.SelectionStart + mWord.Index, mWord.Length)
        End If
        If mWord IsNot Nothing Then
            tbSelect.Text = mWord.Value
            tbSelect.Visible = mWord.Length > 0
        End If
    End Sub

    ''' <summary>
    ''' Extracts one column: the field index is the number of whitespace-separated fields left of
    ''' the selection start on its line. Each line is reduced to that field alone.
    ''' </summary>
    Private Sub lblPunt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPunt.Click
        Dim iLine As Integer, nField As Integer
        Dim leftfields As String
        Dim fields() As String
        Dim newText As String = String.Empty

        If TextBox.SelectionLength > 0 Then

            nField = TextBox.SelectionStart

            If nField > 0 Then
                leftfields = TextBox.Text.Substring(0, nField)
                ' Dot does not match a newline, so every full line up to the last newline is
                ' removed, leaving only the current line's text before the selection.
                leftfields = Regex.Replace(leftfields, ".*\n", "")
                ' For the line "ab cd ef" with the selection starting at "c" (offset 3), the left
                ' text "ab " holds 1 field, so index 1 yields "cd" on each line.
                nField = NFields(leftfields)
            Else
                nField = 0 ' the left-most field is 0 based
            End If
            Dim lines() As String = TextBox.Lines
            For iLine = 0 To lines.Length - 1 ' foreach line
                If iLine > 0 Then newText += ChrW(13) + ChrW(10)
                ' Normalize spaces between fields and trim both ends 
                fields = Regex.Replace(lines(iLine), "\s+", " ").Trim.Split(ChrW(32))
                ' Takes Nth nField into account
                If fields.Length >= nField + 1 Then newText += fields(nField)
            Next
            Store(newText)
        End If
    End Sub

    ''' <summary>
    ''' Counts whitespace-separated fields, for example "  ab  cd " becomes "ab cd", which gives 2.
    ''' Text with no non-whitespace returns 0 because Split would yield one empty element.
    ''' </summary>
    Private Function NFields(ByVal sometext As String) As Integer
        If Regex.Match(sometext, "\S").Success Then
            NFields = Regex.Replace(sometext, "\s+", " ").Trim.Split(ChrW(32)).Length
        Else
            NFields = 0
        End If
    End Function

    ''' <summary>
    ''' Only shows and seeds tbSelect; btnSelect_Click does the filtering and treats the seeded text
    ''' as a regular expression, so "a.b" would also match "axb".
    ''' </summary>
    Private Sub KeepLinesWith_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblKeepLinesWith.Click
        tbSelect.Visible = True
        If TextBox.SelectionLength Then
            tbSelect.Text = TextBox.SelectedText
        End If
    End Sub

    ''' <summary>
    ''' Undo buffer written by Store and lblSplit_Click and read by Undo_Click.
    ''' </summary>
    Public LastText As String
    Public PkgName As String = "FieldGoal"
    Public PkgVersion As String = "1.1"
    ''' <summary>
    ''' Relative path, made absolute in Form1_Load by prefixing the startup folder.
    ''' </summary>
    Public Instructions As String = "doc\InstructionManual.pdf"
    ''' <summary>
    ''' Set by the separator menu handlers and read by OneLine_Click; the custom separator box takes
    ''' precedence when it is visible.
    ''' </summary>
    Public QuotedAndCommaSeparated As Boolean = False

    ''' <summary>
    ''' The three separator handlers keep exactly one menu item checked. Default mode hides the
    ''' custom box and clears the flag, so OneLine_Click joins with a space.
    ''' </summary>
    Private Sub mnuDefaultFieldSeparator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDefaultFieldSeparator.Click
        mnuDefaultFieldSeparator.Checked = True
        mnuAltFieldSeparator.Checked = False
        mnuQuotedAndCommaSeparated.Checked = False
        OneLineFieldSeparator.Visible = False
        QuotedAndCommaSeparated = False
    End Sub

    ''' <summary>
    ''' Showing OneLineFieldSeparator is what selects this mode, since OneLine_Click tests that
    ''' visibility first.
    ''' </summary>
    Private Sub mnuAltFieldSeparator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAltFieldSeparator.Click
        mnuAltFieldSeparator.Checked = True
        mnuDefaultFieldSeparator.Checked = False
        mnuQuotedAndCommaSeparated.Checked = False
        OneLineFieldSeparator.Visible = True
        QuotedAndCommaSeparated = False
    End Sub

    ''' <summary>
    ''' Returns True if the string contains any whitespace character anywhere, not only when it is a
    ''' single one.
    ''' </summary>
    Private Function IsSpaceChar(ByVal character As String) As Boolean
        IsSpaceChar = Regex.Match(character, "\s").Success
    End Function

    ''' <summary>
    ''' Clearing replaceFrom fires its TextChanged handler, so btnReplace stays hidden until
    ''' something is typed.
    ''' </summary>
    Private Sub lblReplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblReplace.Click
        replaceFrom.Text = String.Empty
        replaceFrom.Visible = True
        replaceArrow.Visible = True
        replaceTo.Visible = True
    End Sub

    Private Sub replaceFrom_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles replaceFrom.TextChanged
        btnReplace.Visible = replaceFrom.Text.Length > 0
    End Sub

    Private Sub btnReplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReplace.Click
        ' String.Replace is literal and case-sensitive and replaces every occurrence; an empty
        ' replaceTo deletes the matches.
        Dim newText As String = TextBox.Text.Replace(replaceFrom.Text, replaceTo.Text)
        Store(newText)
        TextBox.Select(0, 0)
        replaceFrom.Visible = False
        replaceArrow.Visible = False
        replaceTo.Visible = False
        btnReplace.Visible = False
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = Me.PkgName + " " + Me.PkgVersion
        ' Load runs once, so the startup folder is prefixed only once.
        Me.Instructions = System.Windows.Forms.Application.StartupPath + "\" + Me.Instructions
    End Sub

    ''' <summary>
    ''' Reads the chosen file line by line through file number 1 and appends a CRLF after each line,
    ''' so the loaded text ends with a line break. It goes through Store, so Undo restores the
    ''' previous text.
    ''' </summary>
    Private Sub mnuFileOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFileOpen.Click
        Dim ofd As New OpenFileDialog()
        Dim oline As String
        Dim newText As String = String.Empty
        If ofd.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Dim fname As String = ofd.FileName
            FileOpen(1, fname, OpenMode.Input)
            Do While Not EOF(1)
                oline = LineInput(1)
                newText += oline + ChrW(13) + ChrW(10)
            Loop
            FileClose(1)
            Store(newText)
        End If
    End Sub

    Private Sub mnuFileSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileSaveAs.Click
        Dim sfd As New SaveFileDialog()
        sfd.Filter = "txt files (*.txt)|*.txt"
        If sfd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Dim fname As String = sfd.FileName
            FileOpen(1, fname, OpenMode.Output)
            ' Print adds no line terminator, so the file holds exactly the box's text.
            Print(1, TextBox.Text)
            FileClose(1)
        End If

    End Sub

    ''' <summary>
    ''' Opens the manual at the absolute path built in Form1_Load.
    ''' </summary>
    Private Sub ViewInstructionsManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewInstructionsManual.Click
        System.Diagnostics.Process.Start(Instructions)
    End Sub
    Private Sub mnuWrapLongLines_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWrapLongLines.Click
        Me.WrapLongLines(True)
    End Sub

    Private Sub mnuUnwrapLongLines_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUnwrapLongLines.Click
        Me.WrapLongLines(False)
    End Sub
    ''' <summary>
    ''' Changes only the display and the two menu checks; the text and the undo buffer are
    ''' untouched.
    ''' </summary>
    Private Sub WrapLongLines(ByVal Wrap As Boolean)
        Me.mnuWrapLongLines.Checked = Wrap
        Me.mnuUnwrapLongLines.Checked = Not Wrap
        TextBox.WordWrap = Wrap
    End Sub

    ''' <summary>
    ''' Puts each word on its own line: whitespace runs first become single spaces and the ends are
    ''' trimmed, then each space becomes a CRLF, so "a  b" plus a newline plus "c" becomes "a", "b"
    ''' and "c" on three lines.
    ''' </summary>
    Private Sub lblSplit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSplit.Click
        LastText = TextBox.Text
        TextBox.Text = Regex.Replace(Regex.Replace(TextBox.Text, "\s+", ChrW(32)).Trim, "\s+", ChrW(13) + ChrW(10))
    End Sub

    ''' <summary>
    ''' Selects all the text and copies it to the clipboard.
    ''' </summary>
    Private Sub PictureBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox.Click
        TextBox.SelectionStart = 0
        TextBox.SelectionLength = TextBox.Text.Length
        Clipboard.SetDataObject(TextBox.SelectedText)
    End Sub

    Private Sub mnuQuotedAndCommaSeparated_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuQuotedAndCommaSeparated.Click
        mnuAltFieldSeparator.Checked = False
        mnuDefaultFieldSeparator.Checked = False
        mnuQuotedAndCommaSeparated.Checked = True
        OneLineFieldSeparator.Visible = False
        QuotedAndCommaSeparated = True
    End Sub


    ''' <summary>
    ''' MenuItem9 to MenuItem12 take the group size from their own caption, which must parse as a
    ''' whole number.
    ''' </summary>
    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        RegroupNWordsPerLine(CType(MenuItem9.Text, Integer))
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        RegroupNWordsPerLine(CType(MenuItem10.Text, Integer))
    End Sub

    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        RegroupNWordsPerLine(CType(MenuItem11.Text, Integer))
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        RegroupNWordsPerLine(CType(MenuItem12.Text, Integer))
    End Sub
    ''' <summary>
    ''' Refills lines with nWordsPerLine words each, letting groups run across the original line
    ''' breaks. With 2, the lines "a b c" and "d e" become "a b", "c d" and "e". A value of 0 or
    ''' less is never reached by the count, so all words end up on one line.
    ''' </summary>
    Private Sub RegroupNWordsPerLine(ByVal nWordsPerLine As Integer)
        Dim iLine As Integer, LastLine As Integer = TextBox.Lines.GetUpperBound(0)
        Dim line As String
        Dim lineText As String = String.Empty
        Dim newText As String = String.Empty
        Dim mword As Match
        Dim wordCount As Integer = 0

        ' Saves the current text into LastText, since the final assignment below bypasses Store.
        Store(TextBox.Text)
        For iLine = 0 To LastLine
            line = TextBox.Lines(iLine)
            mword = Regex.Match(line, "\S+")
            While mword.Success
                If lineText.Length > 0 Then lineText += ChrW(32)
                lineText += mword.Value
                wordCount += 1
                If wordCount = nWordsPerLine Then
                    If newText.Length > 0 Then newText += ChrW(13) + ChrW(10)
                    newText += lineText
                    lineText = String.Empty
                    wordCount = 0
                End If
                ' Cuts the line after the matched word so the next match finds the following word.
                line = line.Substring(mword.Index + mword.Length)
                mword = Regex.Match(line, "\S+")
            End While
        Next
        ' Flushes a last group that holds fewer than nWordsPerLine words.
        If lineText.Length Then
            If newText.Length > 0 Then newText += ChrW(13) + ChrW(10)
            newText += lineText
        End If
        TextBox.Text = newText
    End Sub

    ''' <summary>
    ''' Fills lines greedily with whole words up to nCharsPerLine characters, counting one joining
    ''' space. A word longer than the limit gets a line of its own and is not split. With 10, "hello
    ''' world foo" gives "hello" (5+1+5=11 is over) and then "world foo" (5+1+3=9).
    ''' </summary>
    Private Sub RegroupNCharactersPerLine(ByVal nCharsPerLine As Integer)
        Dim iLine As Integer, LastLine As Integer = TextBox.Lines.GetUpperBound(0)
        Dim line As String
        Dim lineText As String = String.Empty
        Dim newText As String = String.Empty
        Dim mword As Match

        Store(TextBox.Text)
        For iLine = 0 To LastLine
            line = TextBox.Lines(iLine)
            mword = Regex.Match(line, "\S+")
            While mword.Success
                If lineText.Length = 0 Then
                    lineText = mword.Value
                ElseIf lineText.Length + ChrW(32).ToString.Length + mword.Value.Length > nCharsPerLine Then
                    If newText.Length > 0 Then newText += ChrW(13) + ChrW(10)
                    newText += lineText
                    lineText = mword.Value
                Else
                    lineText += ChrW(32) + mword.Value
                End If
                line = line.Substring(mword.Index + mword.Length)
                mword = Regex.Match(line, "\S+")
            End While
        Next
        If lineText.Length Then
            If newText.Length > 0 Then newText += ChrW(13) + ChrW(10)
            newText += lineText
        End If
        TextBox.Text = newText
    End Sub


    ''' <summary>
    ''' MenuItem13 to MenuItem16 take the character limit from their own caption, which must parse
    ''' as a whole number.
    ''' </summary>
    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
        RegroupNCharactersPerLine(CType(MenuItem13.Text, Integer))
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        RegroupNCharactersPerLine(CType(MenuItem14.Text, Integer))
    End Sub

    Private Sub MenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem15.Click
        RegroupNCharactersPerLine(CType(MenuItem15.Text, Integer))
    End Sub

    Private Sub MenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem16.Click
        RegroupNCharactersPerLine(CType(MenuItem16.Text, Integer))
    End Sub
End Class
