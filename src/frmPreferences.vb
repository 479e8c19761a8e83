' Lets the user choose font color, background color, frame color, font and a scrollbar option,
' keeping each choice in the form's own controls rather than in fields. Each color lives in its
' button's BackColor, and the font lives in btnFontColor's Font and is mirrored as text in
' lblFontStatus. The color buttons open a ColorDialog and keep the old color when cancelled, and
' Reset writes fixed defaults back to every control.
Partial Public Class frmPreferences
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub btnFontColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFontColor.Click
        Dim dlgColor As New ColorDialog
        If dlgColor.ShowDialog = DialogResult.OK Then
            Me.btnFontColor.BackColor = dlgColor.Color
        End If
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        Me.btnFontColor.BackColor = Color.Lime
        Me.btnBackgroundColor.BackColor = Color.Black
        Me.btnFrameColor.BackColor = Color.Black
        Me.chkScrollbar.Checked = False
        ' The label and btnFontColor's font are reset together so that the label names the font
        ' btnFont_Click will open its dialog on.
        Me.lblFontStatus.Text = "Lucida Console / 12"

        Me.btnFontColor.Font = New Font("Lucida Console", 12)

    End Sub

    Private Sub btnBackgroundColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackgroundColor.Click
        Dim dlgColor As New ColorDialog
        If dlgColor.ShowDialog = DialogResult.OK Then
            Me.btnBackgroundColor.BackColor = dlgColor.Color
        End If
    End Sub

    Private Sub btnFrameColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFrameColor.Click
        Dim dlgColor As New ColorDialog
        If dlgColor.ShowDialog = DialogResult.OK Then
            Me.btnFrameColor.BackColor = dlgColor.Color
        End If
    End Sub

    Private Sub btnFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFont.Click

        Dim dlgFont As New System.Windows.Forms.FontDialog

        ' The dialog opens on the last confirmed font, or on the reset default.
        dlgFont.Font = btnFontColor.Font

        If dlgFont.ShowDialog = DialogResult.OK Then

            ' A 10-point Arial choice gives "Arial / 10", the same format as the reset text.
            Me.lblFontStatus.Text = dlgFont.Font.Name & " / " & dlgFont.Font.Size.ToString
            Me.btnFontColor.Font = dlgFont.Font
        End If

    End Sub

End Class
