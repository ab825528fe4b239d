<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Each test opens Form1 the way My.Application does and acts on it as a person would.
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' The form under test. xUnit builds a new instance of this class for each test, so every test
    ''' gets its own window, and Dispose tears it down afterwards.
    ''' </summary>
    Private ReadOnly f As New WelbeNix.Form1()
    ''' <summary>
    ''' Starts running as soon as the class is built. A modal dialog still open on two of its 2000
    ''' ms ticks in a row gets closed, so a prompt that no Answer timer expects makes the test fail
    ''' instead of hanging it.
    ''' </summary>
    Private ReadOnly unexpected As Timer = Guard()
    ''' <summary>
    ''' A folder named by a new GUID under the temp path, so files saved by different tests never
    ''' share a name; Dispose deletes it with everything saved inside.
    ''' </summary>
    Private ReadOnly dir As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString())).FullName

    Public Sub New()
        ' Show raises the form's Load event, so the tests act on a started window rather than one
        ' that was only constructed.
        f.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The guard goes first, so its tick stops scanning open forms before the window is
        ' disposed.
        unexpected.Dispose()
        f.Dispose()
        IO.Directory.Delete(dir, True)
    End Sub

    ''' <summary>
    ''' The parameter shadows the field, so a second window can be used too, as in Note(g, "deux").
    ''' Selecting all the text makes the following formatting calls act on every character, and the
    ''' returned box lets the test read the formatting back.
    ''' </summary>
    Private Function Note(f As WelbeNix.Form1, text As String) As RichTextBox
        f.RichTextBox1.Text = text
        f.RichTextBox1.SelectAll()
        Return f.RichTextBox1
    End Function

    Private Function Path(name As String) As String
        ' Path("a") gives "a.rtf" inside the test folder, and the same name always gives the same
        ' path, so a test can re-read a file it saved earlier.
        Return IO.Path.Combine(dir, name & ".rtf")
    End Function

    ' Clicks a saving menu entry and types the path into the dialog that it asks with.
    Private Function Save(entry As ToolStripMenuItem, name As String) As String
        ' The answer timer must be armed before the click, because PerformClick blocks in the
        ' dialog's modal loop until the timer types the path and presses Save.
        AnswerPath("Save", Path(name))
        entry.PerformClick()
        Return Path(name)
    End Function

    ' Ctrl+S asks for a path only while the note is tied to no file; the dialog is cancelled.
    Private Function CtrlSAsksForAPath() As Boolean
        Dim dialog = Answer("Cancel")
        Press(f.RichTextBox1, Keys.Control Or Keys.S)
        ' Answer stops its own timer only once it has found the dialog, so a timer still Enabled
        ' means Ctrl+S saved without asking. Disposing it keeps it from answering a later dialog.
        CtrlSAsksForAPath = Not dialog.Enabled
        dialog.Dispose()
    End Function

    ' A second window that opened the file with Ctrl+O: its note equals its file.
    Private Function Opened(file As String) As WelbeNix.Form1
        ' A fresh window starts with an empty note, so Ctrl+O is expected to load the file with no
        ' prompt about unsaved changes.
        Dim g As New WelbeNix.Form1()
        g.Show()
        AnswerPath("Open", file)
        Press(g.RichTextBox1, Keys.Control Or Keys.O)
        Return g
    End Function

    <Fact>
    Sub StartShowsSwatchesAndSize()
        ' The window is expected to start with six Couleurs swatches, size 12 and tabs accepted in
        ' the note.
        Assert.Equal(6, f.Panel1.Controls.OfType(Of WelbeNix.Couleurs)().Count())
        Assert.Equal("12", f.ComboBox1.Text)
        Assert.True(f.RichTextBox1.AcceptsTab)
    End Sub

    <Fact>
    Sub StyleButtonsSetTheSelectionsStyle()
        Dim r = Note(f, "abc")
        ' Each button is expected to replace the style rather than add to it: after Bold, Italic
        ' leaves Italic alone, and Button3 goes back to Regular.
        f.Button1.PerformClick()
        Assert.Equal(FontStyle.Bold, r.SelectionFont.Style)
        f.Button2.PerformClick()
        Assert.Equal(FontStyle.Italic, r.SelectionFont.Style)
        f.Button4.PerformClick()
        Assert.Equal(FontStyle.Underline, r.SelectionFont.Style)
        f.Button5.PerformClick()
        Assert.Equal(FontStyle.Strikeout, r.SelectionFont.Style)
        f.Button3.PerformClick()
        Assert.Equal(FontStyle.Regular, r.SelectionFont.Style)
    End Sub

    <Fact>
    Sub SizeListSetsTheSelectionsSizeAndIgnoresTypedKeys()
        Dim r = Note(f, "abc")
        ' Setting SelectedItem raises the same change event as picking the entry from the list.
        f.ComboBox1.SelectedItem = "20"
        Assert.Equal(20.0F, r.SelectionFont.Size)
        ' TypeChar returns e.Handled, so True means the box swallowed the typed '5' instead of
        ' adding it to the size.
        Assert.True(TypeChar(f.ComboBox1, "5"c))
    End Sub

    <Fact>
    Sub SwatchAndColourDialogColourTheSelection()
        Dim r = Note(f, "abc")
        ' Swatches have no PerformClick, so Click raises OnClick on the swatch whose BackColor is
        ' red.
        Click(f.Panel1.Controls.OfType(Of WelbeNix.Couleurs)().First(Function(c) c.BackColor = Color.Red))
        Assert.Equal(Color.Red.ToArgb(), r.SelectionColor.ToArgb())
        ' The dialog's first base colour, after its sixteen custom ones.
        Answer("OK", Sub(d) Click(d.Controls.OfType(Of Control)().First(Function(c) c.GetType().Name = "BaseColorControl").Controls(16)))
        ' The fill clicks child 16 of the colour dialog's base-colour grid before pressing OK; the
        ' selection is then expected to be 255,128,128.
        f.CouleurToolStripMenuItem.PerformClick()
        Assert.Equal(Color.FromArgb(255, 128, 128).ToArgb(), r.SelectionColor.ToArgb())
    End Sub

    <Fact>
    Sub FontDialogSetsTheSelectionsFont()
        Dim r = Note(f, "abc")
        ' The fill takes the dialog's last ListBox as the font-name list, so this test needs
        ' DejaVu Serif installed.
        Answer("OK", Sub(d)
                         Dim fonts = d.Controls.OfType(Of ListBox)().Last()
                         fonts.SelectedIndex = fonts.FindStringExact("DejaVu Serif")
                     End Sub)
        f.PoliceToolStripMenuItem.PerformClick()
        Assert.Equal("DejaVu Serif", r.SelectionFont.Name)
    End Sub

    <Fact>
    Sub AlignmentButtonsAlignTheSelectedParagraphs()
        Dim r = Note(f, "abc")
        f.Button7.PerformClick()
        Assert.Equal(HorizontalAlignment.Center, r.SelectionAlignment)
        f.Button9.PerformClick()
        Assert.Equal(HorizontalAlignment.Right, r.SelectionAlignment)
        f.Button8.PerformClick()
        Assert.Equal(HorizontalAlignment.Left, r.SelectionAlignment)
    End Sub

    <Fact>
    Sub WithNoSelectionTheFormattingControlsChangeNothing()
        Dim r = Note(f, "abc")
        ' With the caret after "c" the selection is empty. After SelectAll, the text is expected
        ' to still be regular, 12 pt, black and left-aligned.
        r.Select(3, 0)
        f.Button1.PerformClick()
        f.ComboBox1.SelectedItem = "20"
        Click(f.Panel1.Controls.OfType(Of WelbeNix.Couleurs)().First(Function(c) c.BackColor = Color.Red))
        f.Button7.PerformClick()
        r.SelectAll()
        Assert.Equal(FontStyle.Regular, r.SelectionFont.Style)
        Assert.Equal(12.0F, r.SelectionFont.Size)
        Assert.Equal(Color.Black.ToArgb(), r.SelectionColor.ToArgb())
        Assert.Equal(HorizontalAlignment.Left, r.SelectionAlignment)
    End Sub

    <Fact>
    Sub OpenAnEmptyNoteLoadsTheFileWithNoPrompt()
        Note(f, "bonjour")
        Dim g = Opened(Save(f.EnregistrerSousToolStripMenuItem, "a"))
        ' TrimEnd drops any trailing line break the loaded text carries.
        Assert.Equal("bonjour", g.RichTextBox1.Text.TrimEnd())
        g.Dispose()
    End Sub

    <Fact>
    Sub SaveAsksForAPathOnceThenOverwritesThatFile()
        Note(f, "un")
        Assert.Contains("un", IO.File.ReadAllText(Save(f.EnregistrerToolStripMenuItem, "a")))
        Note(f, "deux")
        Dim dialog = Answer("Cancel")
        f.EnregistrerToolStripMenuItem.PerformClick()
        ' Still Enabled means no dialog came up, so the second save went straight to a.rtf.
        Assert.True(dialog.Enabled)
        dialog.Dispose()
        Assert.Contains("deux", IO.File.ReadAllText(Path("a")))
    End Sub

    <Fact>
    Sub SaveAsTiesTheNoteToTheNewFile()
        Note(f, "un")
        Dim file = Save(f.EnregistrerSousToolStripMenuItem, "a")
        Note(f, "deux")
        ' No answer timer is armed, so if Ctrl+S asked for a path the guard would close the dialog
        ' and "deux" would never reach the file.
        Press(f.RichTextBox1, Keys.Control Or Keys.S)
        Assert.Contains("deux", IO.File.ReadAllText(file))
    End Sub

    <Fact>
    Sub NewNoteAfterOkEmptiesTheNoteAndClearsItsFile()
        Note(f, "un")
        Dim file = Save(f.EnregistrerSousToolStripMenuItem, "a")
        Note(f, "deux")
        Answer("OK")
        f.NouvelleNoteToolStripMenuItem1.PerformClick()
        Assert.Equal("", f.RichTextBox1.Text)
        Note(f, "trois")
        ' Asking for a path shows the emptied note is tied to no file, while a.rtf still holds
        ' "un".
        Assert.True(CtrlSAsksForAPath())
        Assert.Contains("un", IO.File.ReadAllText(file))
    End Sub

    <Fact>
    Sub QuitAnEmptyNoteClosesWithNoPrompt()
        f.QuitterCtrlWToolStripMenuItem.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Sub NoAtTheQuitPromptOfANoteWithNoFileKeepsIt()
        Note(f, "un")
        Dim prompt = Answer("No")
        Press(f.RichTextBox1, Keys.Control Or Keys.W)
        ' Disabled means the quit prompt appeared and No was pressed; the window and its text must
        ' survive.
        Assert.False(prompt.Enabled)
        Assert.False(f.IsDisposed)
        Assert.Equal("un", f.RichTextBox1.Text)
    End Sub

    <Fact>
    Sub ANoteEqualToItsFileQuitsWithNoPrompt()
        Note(f, "un")
        Dim g = Opened(Save(f.EnregistrerSousToolStripMenuItem, "a"))
        Dim prompt = Answer("No")
        Press(g.RichTextBox1, Keys.Control Or Keys.W)
        ' Still Enabled means no prompt came up, because g's note equals the file it opened.
        Assert.True(prompt.Enabled)
        prompt.Dispose()
        Assert.True(g.IsDisposed)
    End Sub

    <Fact>
    Sub CancelAtTheNewNotePromptOfAChangedNoteKeepsItAndItsFile()
        Note(f, "un")
        Dim g = Opened(Save(f.EnregistrerSousToolStripMenuItem, "a"))
        Note(g, "deux")
        Answer("Cancel")
        Press(g.RichTextBox1, Keys.Control Or Keys.N)
        ' Cancel must leave both the text and the tie to a.rtf in place, which the following
        ' Ctrl+S checks.
        Assert.Equal("deux", g.RichTextBox1.Text)
        Press(g.RichTextBox1, Keys.Control Or Keys.S)
        Assert.Contains("deux", IO.File.ReadAllText(Path("a")))
        g.Dispose()
    End Sub

    <Fact>
    Sub MasquerHidesToTheTrayAndTheTrayBringsTheWindowBack()
        f.Button6.PerformClick()
        Assert.False(f.Visible)
        Assert.True(f.NotifyIcon1.Visible)
        f.AfficherWelbeNixToolStripMenuItem.PerformClick()
        Assert.True(f.Visible)
        Assert.False(f.NotifyIcon1.Visible)
        ' Hidden again, so the tray double-click is checked on its own after the menu entry.
        f.Button6.PerformClick()
        ' No desktop tray under Xvfb: the double-click goes through the form's own handler.
        GetType(WelbeNix.Form1).GetMethod("NotifyIcon1_DoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {f.NotifyIcon1, EventArgs.Empty})
        Assert.True(f.Visible)
        Assert.False(f.NotifyIcon1.Visible)
    End Sub

    <Fact>
    Sub TraySaveAndQuitWritesTheFileAndCloses()
        Note(f, "un")
        ' The note is tied to no file yet, so this entry asks for a path, writes the file, then
        ' closes the form.
        Assert.Contains("un", IO.File.ReadAllText(Save(f.EnregistrerLaNoteEtQuitterToolStripMenuItem, "a")))
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Sub TraySaveAndNewWritesTheFileAndStartsAnUntiedNote()
        Note(f, "un")
        Dim file = Save(f.EnregistrerSousToolStripMenuItem, "a")
        ' The note is already tied to a.rtf, so this entry is expected to save with no dialog.
        f.EnregistrerLaNoteEtNeCréerUneNouvelleToolStripMenuItem.PerformClick()
        Assert.Contains("un", IO.File.ReadAllText(file))
        Assert.Equal("", f.RichTextBox1.Text)
        Assert.True(CtrlSAsksForAPath())
        ' Untied, the entry asks for the path, then empties the note as well.
        Note(f, "deux")
        Assert.Contains("deux", IO.File.ReadAllText(Save(f.EnregistrerLaNoteEtNeCréerUneNouvelleToolStripMenuItem, "b")))
        Assert.Equal("", f.RichTextBox1.Text)
    End Sub

    <Fact>
    Sub TrayQuitWithoutSavingClosesWithNoPrompt()
        Note(f, "un")
        f.QuitterSansEnregistrerToolStripMenuItem.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Sub DarkModeIsKeptForTheNextStartAndSwitchesBack()
        f.CheckBox1.Checked = True
        Assert.Equal(Color.FromArgb(44, 46, 51), f.BackColor)
        Dim g As New WelbeNix.Form1()
        g.Show()
        ' A second window reading the box as checked shows the choice outlives the window.
        ' Unchecking it in g also sets the state h starts from, so later tests begin in light
        ' mode.
        Assert.True(g.CheckBox1.Checked)
        Assert.Equal(Color.FromArgb(48, 48, 48), g.RichTextBox1.BackColor)
        g.CheckBox1.Checked = False
        Assert.Equal(Control.DefaultBackColor, g.BackColor)
        g.Dispose()
        Dim h As New WelbeNix.Form1()
        h.Show()
        Assert.False(h.CheckBox1.Checked)
        h.Dispose()
    End Sub

    <Fact>
    Sub ReadOnlyLocksTheNoteAndFormattingAndUnlocksThem()
        ' Every formatting control, GroupBox1 included, must follow the read-only box in both
        ' directions.
        Dim locks As Control() = {f.Button1, f.Button2, f.Button3, f.Button4, f.Button5, f.Button7, f.Button8, f.Button9, f.ComboBox1, f.GroupBox1}
        f.CheckBox2.Checked = True
        Assert.True(f.RichTextBox1.ReadOnly)
        Assert.All(locks, Sub(c) Assert.False(c.Enabled))
        f.CheckBox2.Checked = False
        Assert.False(f.RichTextBox1.ReadOnly)
        Assert.All(locks, Sub(c) Assert.True(c.Enabled))
    End Sub

    <Fact>
    Sub CountShowsTheNotesCharacters()
        Note(f, "ab" & vbLf & "c")
        ' a, b, the line feed and c make four characters, so the label counts the line feed as
        ' well.
        Assert.Equal("4", f.Label2.Text)
    End Sub
End Class
