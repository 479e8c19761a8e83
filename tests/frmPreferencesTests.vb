''' <summary>
''' Checks that the Preferences dialog, opened from the editor's Edit menu, applies its choices to
''' the editor on OK, changes nothing on Cancel and restores the defaults on Reset. Each test goes
''' through Prefer, which answers the modal dialog through Answer, and ChooseOthers, which first
''' puts non-default values into the dialog's controls.
''' </summary>
Public Class frmPreferencesTests
    Implements IDisposable

    Private ReadOnly editor As New frmMain

    Public Sub Dispose() Implements IDisposable.Dispose
        editor.Dispose()
    End Sub

    ' Opens Edit > Preferences... on the editor; choose sets the dialog and presses one of its buttons.
    Private Sub Prefer(ByVal choose As Action(Of frmPreferences))
        editor.Show()
        Answer(AddressOf editor.mnuEditPreferences.PerformClick, Sub(d) choose(CType(d, frmPreferences)))
    End Sub

    ''' <summary>
    ''' The chosen colours and font sit on the buttons themselves; every value here differs from the
    ''' defaults the Reset test expects, so a Cancel or Reset that let them through would show.
    ''' </summary>
    Private Shared Sub ChooseOthers(ByVal dialog As frmPreferences)
        dialog.btnFontColor.BackColor = Color.Red
        dialog.btnBackgroundColor.BackColor = Color.White
        dialog.btnFrameColor.BackColor = Color.Blue
        dialog.chkScrollbar.Checked = True
        dialog.btnFontColor.Font = New Font(FontFamily.GenericMonospace, 20)
    End Sub

    <Fact>
    Public Sub OkAppliesColoursFontAndScrollbarToTheEditor()
        Prefer(Sub(d)
                   ChooseOthers(d)
                   d.btnOK.PerformClick()
               End Sub)
        Assert.Equal(Color.Red.ToArgb, editor.RichTextBox.ForeColor.ToArgb)
        Assert.Equal(Color.White.ToArgb, editor.RichTextBox.BackColor.ToArgb)
        Assert.Equal(Color.Blue.ToArgb, editor.BackColor.ToArgb)
        Assert.Equal(RichTextBoxScrollBars.Vertical, editor.RichTextBox.ScrollBars)
        Assert.Equal(FontFamily.GenericMonospace.Name, editor.RichTextBox.Font.Name)
        Assert.Equal(20, editor.RichTextBox.Font.Size)
    End Sub

    ' What Preferences sets on the editor, as one string to compare.
    Private Function Look() As String
        ' Joining the string forms of all five values lets one equality assert compare the whole
        ' look before and after.
        Return String.Join("|", editor.RichTextBox.ForeColor, editor.RichTextBox.BackColor, editor.BackColor, editor.RichTextBox.ScrollBars, editor.RichTextBox.Font)
    End Function

    <Fact>
    Public Sub CancelChangesNothing()
        editor.Show()
        Dim before As String = Look()
        Prefer(Sub(d)
                   ChooseOthers(d)
                   d.btnCancel.PerformClick()
               End Sub)
        Assert.Equal(before, Look())
    End Sub

    <Fact>
    Public Sub ResetRestoresTheDefaults()
        Dim status As String = Nothing
        Prefer(Sub(d)
                   ChooseOthers(d)
                   ' The font label is read after Reset but before OK closes the dialog; it gives
                   ' the name and size as Lucida Console / 12.
                   d.btnReset.PerformClick()
                   status = d.lblFontStatus.Text
                   d.btnOK.PerformClick()
               End Sub)
        Assert.Equal("Lucida Console / 12", status)
        Assert.Equal(Color.Lime.ToArgb, editor.RichTextBox.ForeColor.ToArgb)
        Assert.Equal(Color.Black.ToArgb, editor.RichTextBox.BackColor.ToArgb)
        Assert.Equal(Color.Black.ToArgb, editor.BackColor.ToArgb)
        Assert.Equal(RichTextBoxScrollBars.None, editor.RichTextBox.ScrollBars)
        Assert.Equal(New Font("Lucida Console", 12).Name, editor.RichTextBox.Font.Name)
        Assert.Equal(12, editor.RichTextBox.Font.Size)
    End Sub
End Class
