''' <summary>
''' Exercises the main editor window through its menu items, key presses and the modal dialogs they
''' open. Each test shows a fresh editor, acts through Press, Answer and AnswerFile, then checks the
''' text box, the title, files on disk and stored settings. A test that expects no dialog checks
''' that Answer returned Nothing. Settings saved under WestEdit outlive each editor, so one test
''' restarts the editor to read back what an earlier instance saved.
''' </summary>
Public Class frmMainTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit creates a new instance of this class for each test, so every test gets its own editor,
    ''' which Dispose releases afterwards.
    ''' </summary>
    Private ReadOnly editor As New frmMain

    Public Sub Dispose() Implements IDisposable.Dispose
        editor.Dispose()
    End Sub

    <Fact>
    Public Sub StartAppliesStoredSettingsAndTitle()
        ' Distinct values are stored before the form is built, so the asserts pass only if
        ' starting up reads them; colours are stored as ARGB integers and Scrollbar as -1, which
        ' is CInt(True) in Visual Basic.
        SaveSetting("WestEdit", "Font", "Color", Color.Yellow.ToArgb)
        SaveSetting("WestEdit", "Font", "Background", Color.Navy.ToArgb)
        SaveSetting("WestEdit", "Font", "Frame", Color.Gray.ToArgb)
        SaveSetting("WestEdit", "Window", "Scrollbar", -1)
        SaveSetting("WestEdit", "Font", "Size", 15)
        Using started As New frmMain
            started.Show()
            Assert.Equal("WestEdit - Untitled", started.Text)
            Assert.Equal(Color.Yellow.ToArgb, started.RichTextBox.ForeColor.ToArgb)
            Assert.Equal(Color.Navy.ToArgb, started.RichTextBox.BackColor.ToArgb)
            Assert.Equal(Color.Gray.ToArgb, started.BackColor.ToArgb)
            Assert.Equal(RichTextBoxScrollBars.Vertical, started.RichTextBox.ScrollBars)
            Assert.Equal(15, started.RichTextBox.Font.Size)
        End Using

        ' Started on a file that is missing, the editor reports it and stays up.
        Using missing As Process = Process.Start("mono", """" & GetType(frmMain).Assembly.Location & """ """ & NewFile(Nothing) & """")
            ' The editor runs as its own process on a path that does not exist; still running
            ' after ten seconds means it neither crashed nor quit, and Kill ends it.
            Assert.False(missing.WaitForExit(10000))
            missing.Kill()
        End Using
    End Sub

    <Fact>
    Public Sub OpenLoadsFileAndSaveWritesItBackWithoutDialog()
        Dim path As String = NewFile("first")
        editor.Show()
        ' AnswerFile types the path into the dialog's file name box and presses its accept button.
        AnswerFile(AddressOf editor.mnuOpenfile.PerformClick, path)
        Assert.Equal("first", editor.RichTextBox.Text)
        Assert.Equal("WestEdit - " & path, editor.Text)

        editor.RichTextBox.Text = "second"
        ' With a file name already known, Save must open no form, and Answer returning Nothing
        ' proves it; the close handler only keeps the test from hanging if one opens.
        Dim dialog As Form = Answer(AddressOf editor.mnuSavefile.PerformClick, Sub(d) d.Close())
        Assert.Null(dialog)
        ' TrimEnd lets a trailing line break written after the text still match.
        Assert.Equal("second", File.ReadAllText(path).TrimEnd())

        ' Saving while another program holds the file reports it and keeps the text.
        Using held As New FileStream(path, FileMode.Open, FileAccess.Read, FileShare.Read)
            ' FileShare.Read lets others read but not write, so this save fails and some form,
            ' such as a message box, must open.
            editor.RichTextBox.Text = "third"
            Assert.NotNull(Answer(AddressOf editor.mnuSavefile.PerformClick, Sub(d) d.Close()))
        End Using
        Assert.Equal("third", editor.RichTextBox.Text)
    End Sub

    <Fact>
    Public Sub SaveAsAndCtrlSWriteToTheChosenFile()
        Dim path As String = NewFile(Nothing)
        editor.Show()
        editor.RichTextBox.Text = "chosen"
        AnswerFile(AddressOf editor.mnuSaveAs.PerformClick, path)
        Assert.Equal("chosen", File.ReadAllText(path).TrimEnd())
        Assert.Equal("WestEdit - " & path, editor.Text)

        ' Ctrl+S in the text asks for a name even when the file has one.
        Dim other As String = NewFile(Nothing)
        ' Press calls the text box's own OnKeyDown, so this runs the same handler as a real
        ' Ctrl+S.
        AnswerFile(Sub() Press(editor.RichTextBox, Keys.Control Or Keys.S), other)
        Assert.Equal("chosen", File.ReadAllText(other).TrimEnd())
        Assert.Equal("WestEdit - " & other, editor.Text)
    End Sub

    <Fact>
    Public Sub NewClearsTheTextAndForgetsTheFileName()
        Dim path As String = NewFile(Nothing)
        editor.Show()
        editor.RichTextBox.Text = "old"
        AnswerFile(AddressOf editor.mnuSaveAs.PerformClick, path)

        editor.mnuFileNew.PerformClick()
        Assert.Equal("", editor.RichTextBox.Text)
        Assert.Equal("WestEdit - Untitled", editor.Text)

        ' Unnamed again, Save asks for a name instead of overwriting the old file.
        Dim other As String = NewFile(Nothing)
        editor.RichTextBox.Text = "new"
        ' After New the name is forgotten, so Save shows the file dialog and writes to other,
        ' leaving path with old.
        AnswerFile(AddressOf editor.mnuSavefile.PerformClick, other)
        Assert.Equal("old", File.ReadAllText(path).TrimEnd())
        Assert.Equal("new", File.ReadAllText(other).TrimEnd())
    End Sub

    <Fact>
    Public Sub EditMenuUndoesRedoesCutsCopiesAndPastes()
        editor.Show()
        Dim box As RichTextBox = editor.RichTextBox
        ' Inserting through SelectedText is one edit, so one Undo removes all of abc and one Redo
        ' restores it.
        box.SelectedText = "abc"
        editor.mnuEditUndo.PerformClick()
        Assert.Equal("", box.Text)
        editor.mnuEditRedo.PerformClick()
        Assert.Equal("abc", box.Text)

        ' Trace: cutting a leaves bc, pasting at the end gives bca, copying b and pasting at the
        ' end gives bcab.
        box.Select(0, 1)
        editor.mnuEditCut.PerformClick()
        Assert.Equal("bc", box.Text)
        box.Select(2, 0)
        editor.mnuEditPaste.PerformClick()
        Assert.Equal("bca", box.Text)
        box.Select(0, 1)
        editor.mnuEditCopy.PerformClick()
        box.Select(3, 0)
        editor.mnuEditPaste.PerformClick()
        Assert.Equal("bcab", box.Text)
    End Sub

    <Fact>
    Public Sub EscSwitchesBetweenFullScreenAndWindowKeepingTheWindowSize()
        editor.Show()
        Assert.Equal(FormBorderStyle.None, editor.FormBorderStyle)
        Assert.False(editor.mnuFile.Visible)

        Press(editor.RichTextBox, Keys.Escape)
        Assert.Equal(FormBorderStyle.Sizable, editor.FormBorderStyle)
        Assert.True(editor.mnuFile.Visible And editor.mnuEdit.Visible And editor.mnuHelp.Visible)
        ' The size set while windowed must survive a trip through full screen and back.
        editor.Size = New Size(500, 300)

        Press(editor.RichTextBox, Keys.Escape)
        Assert.Equal(FormBorderStyle.None, editor.FormBorderStyle)
        Assert.False(editor.mnuHelp.Visible)

        Press(editor.RichTextBox, Keys.Escape)
        Assert.Equal(New Size(500, 300), editor.Size)
    End Sub

    <Fact>
    Public Sub CtrlQAndExitSaveTheSettingsForTheNextStart()
        ' Each exit path gets its own size, so the restarted editor's size shows that this exit
        ' saved the settings, not an earlier run.
        Dim exits As New Dictionary(Of Size, Action(Of frmMain)) From {
            {New Size(510, 310), Sub(f) Press(f.RichTextBox, Keys.Control Or Keys.Q)},
            {New Size(520, 320), Sub(f) f.mnuFileExit.PerformClick()}}
        For Each windowed As Size In exits.Keys
            Dim running As New frmMain
            AddHandler running.Shown, Sub()
                                          Press(running.RichTextBox, Keys.Escape)
                                          running.Size = windowed
                                          exits(windowed)(running)
                                      End Sub
            ' Run blocks in a message loop until the form closes; the Shown handler switches to
            ' windowed, resizes and exits from inside that loop.
            Application.Run(running)
            Assert.True(running.IsDisposed)

            Using restarted As New frmMain
                restarted.Show()
                ' A restarted editor also opens full screen, so Esc is needed before its windowed
                ' size can be compared.
                Press(restarted.RichTextBox, Keys.Escape)
                Assert.Equal(windowed, restarted.Size)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub F1AndHelpMenuOpenHelpWhichItsButtonCloses()
        editor.Show()
        For Each opens As Action In {Sub() Press(editor.RichTextBox, Keys.F1), AddressOf editor.mnuHelpHelp.PerformClick}
            Dim help As Form = Answer(opens, Sub(d) CType(d, frmHelp).btnOK.PerformClick())
            Assert.IsType(Of frmHelp)(help)
            Assert.Equal("WestEdit - Help", help.Text)
            Assert.False(help.Visible)
        Next
    End Sub

    <Fact>
    Public Sub AboutMenuShowsTheVersionAndItsButtonCloses()
        editor.Show()
        Dim shown As String = Nothing
        ' The label is read while the dialog is still open and kept in shown for the assert after
        ' Answer returns.
        Dim about As Form = Answer(AddressOf editor.mnuHelpAbout.PerformClick, Sub(d)
                                                                                  shown = CType(d, frmAbout).lblAbout.Text
                                                                                  CType(d, frmAbout).btnOK.PerformClick()
                                                                              End Sub)
        Assert.Equal("WestEdit - About", about.Text)
        Assert.Equal("WestEdit " & Application.ProductVersion, shown)
        Assert.False(about.Visible)
    End Sub
End Class
