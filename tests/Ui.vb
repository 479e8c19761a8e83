' Drives the forms as a user would: keys go through the control's own KeyDown, and a modal
' dialog is answered from a timer that ticks inside that dialog's own message loop.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module Ui
    Public Sub Press(ByVal target As Control, ByVal key As Keys)
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, New Object() {New KeyEventArgs(key)})
    End Sub

    ' Runs action and hands the first form that it opens to answer. Returns that form, or
    ' Nothing when none opened.
    Public Function Answer(ByVal action As Action, ByVal answerWith As Action(Of Form)) As Form
        Dim opened As Integer = Application.OpenForms.Count
        Dim dialog As Form = Nothing
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   If Application.OpenForms.Count > opened Then
                                       timer.Stop()
                                       dialog = Application.OpenForms(opened)
                                       answerWith(dialog)
                                   End If
                               End Sub
        timer.Start()
        action()
        timer.Dispose()
        Return dialog
    End Function

    ' Answers a file dialog with path, as typed into its file name box and confirmed.
    Public Function AnswerFile(ByVal action As Action, ByVal path As String) As Form
        Return Answer(action, Sub(dialog)
                                  dialog.Controls.OfType(Of ComboBox)().Single(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                                  CType(dialog.AcceptButton, Button).PerformClick()
                              End Sub)
    End Function

    Public Function NewFile(ByVal text As String) As String
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".txt")
        If text IsNot Nothing Then File.WriteAllText(path, text)
        Return path
    End Function
End Module
