Imports System.IO
Imports System.Reflection

''' <summary>
''' One test a job of Form1, through the controls that the user clicks, then the rules that the
''' jobs rest on.
''' </summary>
Public Class Form1Tests
    ''' <summary>
    ''' Inputs below often use a bare line feed while expected results use CR LF, so the tests also
    ''' check that either break splits lines and that results are rejoined with CR LF.
    ''' </summary>
    Private Shared ReadOnly CrLf As String = ChrW(13) + ChrW(10)
    Private Shared ReadOnly Lf As String = ChrW(10)

    ''' <summary>
    ''' Shows a new Form1, so that its Load runs and its controls read Visible, holding the text.
    ''' </summary>
    Private Shared Function Open(ByVal text As String) As Form1
        ' Show comes before setting the text, so Load has already run by the time the test's text
        ' is in place.
        Dim f As New Form1()
        f.Show()
        f.TextBox.Text = text
        Return f
    End Function

    ''' <summary>
    ''' Raises a protected event method, such as OnClick of a Label, as the user's click does.
    ''' </summary>
    Private Shared Sub Raise(ByVal control As Control, Optional ByVal onEvent As String = "OnClick")
        ' The lookup is on Control because OnClick and OnDoubleClick are protected there, and
        ' Invoke dispatches virtually, so the Click or DoubleClick handlers of the passed control
        ' are raised.
        GetType(Control).GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Answers the next dialog: types the path in its file-name box, if it has one, and presses the
    ''' button.
    ''' </summary>
    Private Shared Sub AnswerDialog(ByVal path As String, ByVal button As String)
        ' A Forms timer is used because the dialog is modal and blocks the caller; its message
        ' loop still pumps timer ticks, so the answer arrives while the dialog is open. It must be
        ' started before the click that opens the dialog.
        Dim t As New Timer()
        t.Interval = 200
        AddHandler t.Tick, Sub()
                               For Each dialog As Form In Application.OpenForms
                                   If TypeOf dialog Is Form1 Then Continue For
                                   ' Stopping before answering means one call handles one dialog;
                                   ' until a form other than Form1 is open, the timer keeps
                                   ' ticking every 200 ms.
                                   t.Stop()
                                   For Each c As Control In dialog.Controls
                                       ' Only an editable drop-down combo gets the path, so an
                                       ' empty path and a box without such a combo leave nothing
                                       ' typed.
                                       If TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown Then c.Text = path
                                   Next
                                   For Each c As Control In dialog.Controls
                                       ' The button is found by its exact caption, such as Open,
                                       ' Save or OK.
                                       If TypeOf c Is Button AndAlso c.Text = button Then CType(c, Button).PerformClick()
                                   Next
                                   Exit For
                               Next
                           End Sub
        t.Start()
    End Sub

    <Fact>
    Public Sub StartOpensTitledWindowWithLabelsAndMenus()
        Using f As Form1 = Open(String.Empty)
            Assert.Equal("FieldGoal 1.1", f.Text)
            Assert.True(f.lblKeepLinesWith.Visible)
            ' The top-level menu captions must appear in exactly this order.
            Assert.Equal("File|Wrap long lines|New formation|Options|Help", String.Join("|", f.Menu.MenuItems.Cast(Of MenuItem).Select(Function(m) m.Text)))
        End Using
    End Sub

    <Fact>
    Public Sub TrimTrimsEachTypedLine()
        ' Each line loses leading and trailing blanks, so "  a " becomes "a" and " b  " becomes
        ' "b".
        Using f As Form1 = Open("  a " + Lf + " b  ")
            Raise(f.lblLRTrim)
            Assert.Equal("a" + CrLf + "b", f.TextBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SortSortsTypedLines()
        Using f As Form1 = Open("b" + Lf + "c" + Lf + "a")
            Raise(f.lblSort)
            Assert.Equal("a" + CrLf + "b" + CrLf + "c", f.TextBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ReverseReversesLines()
        ' Mixed CR LF and bare LF breaks give three lines, which come back in reverse order.
        Using f As Form1 = Open("a" + CrLf + "b" + Lf + "c")
            Raise(f.lblReverse)
            Assert.Equal("c" + CrLf + "b" + CrLf + "a", f.TextBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub LowerAndUpperChangeCase()
        Using f As Form1 = Open("aB")
            ' The second click acts on the result of the first, so "aB" goes to "ab" and then
            ' "AB".
            Raise(f.lblToLower)
            Assert.Equal("ab", f.TextBox.Text)
            Raise(f.lblToUpper)
            Assert.Equal("AB", f.TextBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SplitPutsOneWordALine()
        ' Runs of spaces and line breaks both split words, and the empty pieces between them are
        ' dropped.
        Using f As Form1 = Open("a  b" + CrLf + " c ")
            Raise(f.lblSplit)
            Assert.Equal("a" + CrLf + "b" + CrLf + "c", f.TextBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub RemoveBlankLinesDropsEmptyAndAllBlankLines()
        ' An empty line and a line holding only spaces are both removed.
        Using f As Form1 = Open("a" + CrLf + CrLf + "  " + CrLf + "b")
            Raise(f.lblRemoveBlankLines)
            Assert.Equal("a" + CrLf + "b", f.TextBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CompressBlanksMakesEachRunOneSpace()
        Using f As Form1 = Open("a  b" + CrLf + "c")
            Raise(f.lblCompressBlanks)
            Assert.Equal("a b" + CrLf + "c", f.TextBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub KeepLinesWithKeepsMatchingLines()
        Using f As Form1 = Open("ab" + CrLf + "x" + CrLf + "cb" + Lf + "y")
            ' Select(1, 1) picks the "b" of "ab", which becomes the text that kept lines must
            ' contain.
            f.TextBox.Select(1, 1)
            Raise(f.lblKeepLinesWith)
            Assert.Equal("b", f.tbSelect.Text)
            Assert.True(f.btnSelect.Visible)
            f.btnSelect.PerformClick()
            ' "x" and "y" lack "b" and are dropped; the line fed by a bare LF counts as a line
            ' too.
            Assert.Equal("ab" + CrLf + "cb", f.TextBox.Text)
            Assert.Equal(String.Empty, f.tbSelect.Text)
            Assert.False(f.btnSelect.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub PuntKeepsTheSelectedColumn()
        Using f As Form1 = Open("a b c" + Lf + "d  e f")
            ' Select(2, 1) is "b", the second blank-separated field of "a b c"; in "d  e f" the
            ' double space counts as one separator, so "e" is field two.
            f.TextBox.Select(2, 1)
            Raise(f.lblPunt)
            Assert.Equal("b" + CrLf + "e", f.TextBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub OneLineJoinsNonBlankLinesWithSpace()
        ' The all-blank middle line is skipped, so three words join with single spaces.
        Using f As Form1 = Open("a" + Lf + "  " + Lf + "b" + CrLf + "c")
            Raise(f.lbl1Line)
            Assert.Equal("a b c", f.TextBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ReplaceHitReplacesLiterallyAndHidesTheBoxes()
        Using f As Form1 = Open("a.b axb")
            Raise(f.lblReplace)
            Assert.True(f.replaceTo.Visible)
            f.replaceFrom.Text = "a."
            f.replaceTo.Text = "x"
            ' The old text is taken literally: as a pattern, "a." would also match "ax", giving
            ' "xb xb" instead of "xb axb".
            f.btnReplace.PerformClick()
            Assert.Equal("xb axb", f.TextBox.Text)
            Assert.False(f.replaceFrom.Visible Or f.replaceArrow.Visible Or f.replaceTo.Visible Or f.btnReplace.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub UndoBringsBackTheTextBeforeTheLastEdit()
        Using f As Form1 = Open("aB")
            Raise(f.lblToUpper)
            ' Undo returns the text held before the upper-casing.
            Raise(f.lblUndo)
            Assert.Equal("aB", f.TextBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheBox()
        Using f As Form1 = Open("a")
            Raise(f.lblClear)
            Assert.Equal(String.Empty, f.TextBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CopyAllPutsAllTextOnTheClipboard()
        Using f As Form1 = Open("a" + CrLf + "b")
            ' Clicking the picture box selects all text, shown by SelectedText equalling Text, and
            ' puts it on the clipboard.
            Raise(f.PictureBox)
            Assert.Equal(f.TextBox.Text, f.TextBox.SelectedText)
            Assert.Equal("a" + CrLf + "b", Clipboard.GetDataObject().GetData(DataFormats.Text))
        End Using
    End Sub

    <Fact>
    Public Sub FileOpenEndsEachLineWithCrLf()
        ' A new GUID in the name keeps each run's temporary file apart.
        Dim path As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), Guid.NewGuid().ToString() + ".txt")
        File.WriteAllText(path, "a" + Lf + "b")
        Using f As Form1 = Open(String.Empty)
            AnswerDialog(path, "Open")
            f.mnuFileOpen.PerformClick()
            ' The file has a bare LF and no final break, yet every loaded line, the last included,
            ' ends with CR LF.
            Assert.Equal("a" + CrLf + "b" + CrLf, f.TextBox.Text)
        End Using
        File.Delete(path)
    End Sub

    <Fact>
    Public Sub FileSaveAsWritesTheTextAsItIs()
        Dim path As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), Guid.NewGuid().ToString() + ".txt")
        Using f As Form1 = Open("a" + CrLf + "b")
            AnswerDialog(path, "Save")
            f.mnuFileSaveAs.PerformClick()
        End Using
        ' The file is read only after the form is disposed; unlike Open, no CR LF is added after
        ' the last line.
        Assert.Equal("a" + CrLf + "b", File.ReadAllText(path))
        File.Delete(path)
    End Sub

    <Fact>
    Public Sub WrapItemsActAsRadioPairAndKeepTheText()
        Using f As Form1 = Open("a b")
            f.mnuWrapLongLines.PerformClick()
            ' Wrap and unwrap behave as a radio pair: checking one clears the other, and WordWrap
            ' follows.
            Assert.True(f.TextBox.WordWrap And f.mnuWrapLongLines.Checked)
            Assert.False(f.mnuUnwrapLongLines.Checked)
            f.mnuUnwrapLongLines.PerformClick()
            Assert.False(f.TextBox.WordWrap Or f.mnuWrapLongLines.Checked)
            Assert.True(f.mnuUnwrapLongLines.Checked)
            Assert.Equal("a b", f.TextBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub WordsPerLineCarryAcrossLines()
        Dim words() As String = Enumerable.Range(1, 20).Select(Function(i) "w" & i).ToArray()
        ' Twenty words "w1" to "w20" split five and fifteen over two lines; the result is rows of
        ' 8, 8 and 4, so the old break is ignored and "w6" joins the first row.
        Using f As Form1 = Open(String.Join(" ", words.Take(5)) + CrLf + String.Join(" ", words.Skip(5)))
            f.MenuItem9.PerformClick()
            Assert.Equal(String.Join(" ", words.Take(8)) + CrLf + String.Join(" ", words.Skip(8).Take(8)) + CrLf + String.Join(" ", words.Skip(16)), f.TextBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CharactersPerLineKeepALongerWordWholeAndAlone()
        Dim longWord As String = New String("x"c, 90)
        Using f As Form1 = Open("aa" + CrLf + "bb " + longWord + " cc")
            f.MenuItem13.PerformClick()
            ' Words from separate lines join ("aa bb"), while the 90-character word sits alone on
            ' its own line and is not cut.
            Assert.Equal("aa bb" + CrLf + longWord + CrLf + "cc", f.TextBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ManualShipsUnderDocBesideTheProgram()
        Using f As Form1 = Open(String.Empty)
            Assert.Equal(Application.StartupPath + "\doc\InstructionManual.pdf", f.Instructions)
        End Using
        ' The assembly's CodeBase gives the folder of the built test output, where the manual must
        ' be copied.
        Dim folder As String = System.IO.Path.GetDirectoryName(New Uri(GetType(Form1).Assembly.CodeBase).LocalPath)
        Dim manual() As Byte = File.ReadAllBytes(System.IO.Path.Combine(folder, "doc", "InstructionManual.pdf"))
        ' A PDF file begins with the four bytes "%PDF".
        Assert.Equal("%PDF", System.Text.Encoding.ASCII.GetString(manual, 0, 4))
    End Sub

    <Fact>
    Public Sub UndoIsOneLevelAndUndoesClear()
        Using f As Form1 = Open("aB")
            Raise(f.lblToUpper)
            Raise(f.lblClear)
            Raise(f.lblUndo)
            Raise(f.lblUndo)
            ' After upper-casing and clearing, the first undo restores "AB" and the second changes
            ' nothing, so only one step is kept.
            Assert.Equal("AB", f.TextBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SeparatorOptionsExcludeEachOther()
        Using f As Form1 = Open(String.Empty)
            f.mnuAltFieldSeparator.PerformClick()
            f.OneLineFieldSeparator.Text = "-"
            ' Each join replaces the text, so it is set again before every check.
            f.TextBox.Text = "a" + CrLf + "b"
            Raise(f.lbl1Line)
            Assert.Equal("a-b", f.TextBox.Text)
            f.mnuQuotedAndCommaSeparated.PerformClick()
            ' Choosing quoted, comma-separated output unchecks the alternative separator and hides
            ' its box.
            Assert.False(f.OneLineFieldSeparator.Visible Or f.mnuAltFieldSeparator.Checked)
            f.TextBox.Text = "a" + CrLf + "b"
            Raise(f.lbl1Line)
            Assert.Equal("'a', 'b'", f.TextBox.Text)
            f.mnuDefaultFieldSeparator.PerformClick()
            Assert.False(f.mnuQuotedAndCommaSeparated.Checked)
            Assert.True(f.mnuDefaultFieldSeparator.Checked)
            f.TextBox.Text = "a" + CrLf + "b"
            Raise(f.lbl1Line)
            Assert.Equal("a b", f.TextBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub KeepLinesWithTakesADoubleClickedWordAndARegularExpression()
        Using f As Form1 = Open("a xyz" + CrLf + "x.z" + CrLf + "b")
            ' Select(1, 4) covers " xyz" with its leading space; after the double click the box
            ' holds "xyz" without it.
            f.TextBox.Select(1, 4)
            Raise(f.TextBox, "OnDoubleClick")
            Assert.Equal("xyz", f.tbSelect.Text)
            Assert.True(f.tbSelect.Visible)
            f.tbSelect.Text = " "
            ' A blank pattern hides the button.
            Assert.False(f.btnSelect.Visible)
            f.tbSelect.Text = "x.z"
            ' The text is used as a regular expression: "x.z" matches "xyz" and "x.z", so only "b"
            ' is dropped.
            f.btnSelect.PerformClick()
            Assert.Equal("a xyz" + CrLf + "x.z", f.TextBox.Text)
            f.tbSelect.Text = "(x.z"
            ' "(x.z" has an unclosed group, so a dialog is expected and answered with OK; the text
            ' stays unchanged and the pattern stays in the box.
            AnswerDialog(String.Empty, "OK")
            f.btnSelect.PerformClick()
            Assert.Equal("a xyz" + CrLf + "x.z", f.TextBox.Text)
            Assert.Equal("(x.z", f.tbSelect.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ReplaceWithEmptyDeletesAndHitShowsOnlyWithOldText()
        Using f As Form1 = Open("abab")
            Raise(f.lblReplace)
            ' The hit button stays hidden until the old-text box has something in it.
            Assert.False(f.btnReplace.Visible)
            f.replaceFrom.Text = "b"
            f.replaceTo.Text = String.Empty
            f.btnReplace.PerformClick()
            ' An empty new text deletes each "b", so "abab" becomes "aa".
            Assert.Equal("aa", f.TextBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PuntTakesTheColumnWhereTheSelectionStartsOnItsLine()
        Using f As Form1 = Open("a b c" + CrLf + "d" + CrLf + "e f gh")
            ' Offset 14 is the "g" of "e f gh" (line three starts at 10 after two CR LF pairs),
            ' the third field, and the whole field "gh" is kept; "d" has no third field and gives
            ' an empty line.
            f.TextBox.Select(14, 1)
            Raise(f.lblPunt)
            Assert.Equal("c" + CrLf + CrLf + "gh", f.TextBox.Text)
        End Using
    End Sub
End Class
