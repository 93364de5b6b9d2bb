Imports WindowsApplication1

' Drives the real Form1 as a user would: controls found by name, buttons and menu items clicked,
' and the dialogs that open answered by a timer.
Public Class FormTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test and disposes it afterwards, so every
    ''' test starts from a freshly loaded Form1 with default options.
    ''' </summary>
    Private ReadOnly form As New Form1()

    Public Sub New()
        ' Showing the form runs its Load handler, and DoEvents lets the pending window messages
        ' settle before a test touches the controls.
        form.Show()
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    Private Function Box(ByVal name As String) As TextBox
        ' Searches all nested containers; indexing (0) throws if no control has the name, and the
        ' cast throws if that control is not a TextBox.
        Return CType(form.Controls.Find(name, True)(0), TextBox)
    End Function

    Private Function Item(ByVal items As ToolStripItemCollection, ByVal name As String) As ToolStripMenuItem
        ' Depth-first search of the menu tree; every item in the searched menus must be a
        ' ToolStripMenuItem for this loop's cast to succeed.
        For Each i As ToolStripMenuItem In items
            Dim found As ToolStripMenuItem = If(i.Name = name, i, Item(i.DropDownItems, name))
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    Private Sub Click(ByVal name As String)
        ' Item returns Nothing when no name matches, so a misspelled name fails here with a
        ' NullReferenceException.
        Item(form.MainMenuStrip.Items, name).PerformClick()
    End Sub

    Private Shared Sub Press(ByVal dialog As Form, ByVal text As String)
        ' Ampersands mark mnemonics in button text, so "&OK" matches "OK"; First throws if no
        ' button matches.
        dialog.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = text).PerformClick()
    End Sub

    ' Answers the dialogs that open next, in turn: a timer hands each new form to its answer.
    Private Sub Answer(ByVal ParamArray answers() As Action(Of Form))
        ' Answer must be called before the click that opens a modal dialog: ShowDialog blocks the
        ' click but keeps pumping messages, so this timer ticks inside that modal loop.
        Dim pending As New Queue(Of Action(Of Form))(answers)
        ' The main form is seen from the start so it is never taken for a dialog, and each
        ' answered dialog is added so it is not answered again while it closes.
        Dim seen As New List(Of Form) From {form}
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                Dim dialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso Not seen.Contains(f))
                If dialog Is Nothing Then Return
                seen.Add(dialog)
                ' The timer stops before the last answer runs, so no later tick can Dequeue from
                ' an empty queue.
                If pending.Count = 1 Then timer.Stop()
                pending.Dequeue()(dialog)
            End Sub
        timer.Start()
    End Sub

    <Fact>
    Public Sub StartOpensTheWindowWithItsMenusAndComponent()
        Assert.Equal("Thai Romanization 1.5.2", form.Text)
        Assert.Equal({"Create", "Edit", "Option", "About", "Exit"}, form.MainMenuStrip.Items.Cast(Of ToolStripItem)().Select(Function(i) i.Text))
        Box("Source").Text = "คน"
        ' Typing into Source romanizes at once: in คน, ค reads with the bare vowel as "o" because
        ' น closes the syllable, giving kh+o+n.
        Assert.Equal("khon", Box("Target").Text)
    End Sub

    <Fact>
    Public Sub ClearButtonAndMenuEmptyAllBoxes()
        Click("ShowPronunciationToolStripMenuItem")
        For Each clear As Action In {Sub() CType(form.Controls.Find("Clear", True)(0), Button).PerformClick(), Sub() Click("ClearToolStripMenuItem")}
            Box("Source").Text = "ภาษาไทย"
            Assert.Equal("ภา-ษา-ไทย", Box("Spell").Text)
            clear()
            ' Both the Clear button and the Clear menu item must empty all three boxes.
            Assert.Equal({"", "", ""}, {Box("Source").Text, Box("Target").Text, Box("Spell").Text})
        Next
    End Sub

    <Fact>
    Public Sub CopyButtonCopiesTargetOrBothWithTheOption()
        Dim copy As Button = CType(form.Controls.Find("Copy", True)(0), Button)
        ' The clipboard is seeded with "-" so the first assert can show that copying an empty
        ' Target leaves the clipboard unchanged.
        Clipboard.SetText("-")
        copy.PerformClick()
        Click("CopyToolStripMenuItem")
        Assert.Equal("-", Clipboard.GetText())
        Box("Source").Text = "น้ำ"
        copy.PerformClick()
        Assert.Equal("nam", Clipboard.GetText())
        ' Copy also selects the Target text; in น้ำ the tone mark is silent and ำ reads "am", so
        ' the selection is the 3 letters of "nam".
        Assert.Equal(3, Box("Target").SelectionLength)
        Click("CopyBothThaiAndRomanToolStripMenuItem")
        copy.PerformClick()
        Assert.Equal("น้ำ:nam", Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub EditPasteRomanizesTheClipboardAndEditCopyTakesTarget()
        Clipboard.SetText("ขอบคุณ")
        Click("PasteToolStripMenuItem")
        Assert.Equal("ขอบคุณ", Box("Source").Text)
        ' In ขอบคุณ, อ between ข and บ reads "o" and บ closes the syllable as "p", giving khop
        ' before khun.
        Assert.Equal("khopkhun", Box("Target").Text)
        Clipboard.SetText("-")
        Click("CopyToolStripMenuItem")
        Assert.Equal("khopkhun", Clipboard.GetText())
    End Sub

    ' Picks a size in the font dialog's size list, then presses the button.
    Private Shared Function ChooseSize(ByVal size As String, ByVal button As String) As Action(Of Form)
        Return Sub(d)
                   ' The size list is picked out as the ListBox whose current text is a number.
                   Dim sizes As ListBox = d.Controls.OfType(Of ListBox)().First(Function(l) IsNumeric(l.Text))
                   sizes.SelectedIndex = sizes.FindStringExact(size)
                   Press(d, button)
               End Sub
    End Function

    <Fact>
    Public Sub ThaiFontOkAppliesTheDialogsFontAndCancelKeepsIt()
        Answer(ChooseSize("20", "OK"))
        Click("ThaiFontToolStripMenuItem")
        Assert.Equal(20, Box("Source").Font.SizeInPoints)
        ' After OK the new font goes to Spell as well as Source; Cancel must then leave the size
        ' at 20.
        Assert.Equal(Box("Source").Font, Box("Spell").Font)
        Answer(ChooseSize("9", "Cancel"))
        Click("ThaiFontToolStripMenuItem")
        Assert.Equal(20, Box("Spell").Font.SizeInPoints)
    End Sub

    <Fact>
    Public Sub RomanizationFollowsProperNameAndOneWordOptions()
        Box("Source").Text = "ภาษา ไทย"
        Assert.Equal("phasa thai", Box("Target").Text)
        Click("ProperNameToolStripMenuItem")
        ' The trailing space must not add an empty word, and each word is capitalized on its own.
        Box("Source").Text = "ภาษา ไทย "
        Assert.Equal("Phasa Thai", Box("Target").Text)
        Click("InputAsOneWordToolStripMenuItem")
        Box("Source").Text = "ภาษา ไทย"
        ' As one word the spaces are removed first, so only the first letter of the joined result
        ' is capitalized.
        Assert.Equal("Phasathai", Box("Target").Text)
    End Sub

    <Fact>
    Public Sub ShowPronunciationShowsSyllablesAndOffClearsThem()
        Click("ShowPronunciationToolStripMenuItem")
        Box("Source").Text = "กรุงเทพ"
        Assert.Equal("krungthep", Box("Target").Text)
        Assert.Equal("กรุง-เทพ", Box("Spell").Text)
        Click("ShowPronunciationToolStripMenuItem")
        ' Turning the option off again empties Spell at once.
        Assert.Equal("", Box("Spell").Text)
    End Sub

    <Fact>
    Public Sub RomanizedFileWritesTheLinesBesideTheChosenFile()
        ' A random temporary folder keeps runs apart, and it is deleted at the end.
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Dim thai As String = Path.Combine(folder, "words.txt")
        File.WriteAllLines(thai, {"โรงเรียน", "ใจ"})
        Dim chooseFile As Action(Of Form) = Sub(d)
                                                ' The file name box is the combo box that is still
                                                ' empty when the open dialog appears.
                                                d.Controls.OfType(Of ComboBox)().First(Function(c) c.Text = "").Text = thai
                                                Press(d, "Open")
                                            End Sub
        ' The open dialog is answered first, then the message box that follows it.
        Answer(chooseFile, Sub(d) Press(d, "OK"))
        Click("RomanizedFileToolStripMenuItem")
        Dim roman As String = Path.Combine(folder, "words_roman.txt")
        Assert.Equal({"rongrian", "chai"}, File.ReadAllLines(roman))
        Assert.Equal("Done", Box("Spell").Text)
        Click("CopyBothThaiAndRomanToolStripMenuItem")
        Answer(chooseFile, Sub(d) Press(d, "OK"))
        Click("RomanizedFileToolStripMenuItem")
        ' With the copy-both option each line is written as the Thai line, a colon and its
        ' romanization, overwriting the earlier file.
        Assert.Equal({"โรงเรียน:rongrian", "ใจ:chai"}, File.ReadAllLines(roman))
        ' Spell is reset first so the assert can show that Cancel writes nothing there.
        Box("Spell").Text = ""
        Answer(Sub(d) Press(d, "Cancel"))
        Click("RomanizedFileToolStripMenuItem")
        Assert.Equal("", Box("Spell").Text)
        Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub AboutShowsTitleAndVersionAndOkClosesIt()
        ' Two rounds check that About opens again after OK has closed it.
        For Each time In {1, 2}
            Click("AboutToolStripMenuItem")
            Application.DoEvents()
            ' The box is found after Click returns, so it is shown without blocking; Single also
            ' fails if an earlier box were still open.
            Dim about As Form = Application.OpenForms.Cast(Of Form)().Single(Function(f) f.Name = "AboutBox1")
            Dim text As String = String.Join(" ", about.Controls.Cast(Of Control)().Select(Function(c) c.Text))
            Assert.Contains("Thai Romanization", text)
            Assert.Contains("1.5.2", text)
            Press(about, "OK")
            Application.DoEvents()
            Assert.False(about.Visible)
        Next
    End Sub
End Class
