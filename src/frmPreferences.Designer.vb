Partial Public Class frmPreferences
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    Friend WithEvents lblFontColor As System.Windows.Forms.Label
    Friend WithEvents btnFontColor As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents lblBackgroundColor As System.Windows.Forms.Label
    Friend WithEvents lblFrameColor As System.Windows.Forms.Label
    Friend WithEvents btnBackgroundColor As System.Windows.Forms.Button
    Friend WithEvents btnFrameColor As System.Windows.Forms.Button
    Friend WithEvents chkScrollbar As System.Windows.Forms.CheckBox
    Friend WithEvents btnFont As System.Windows.Forms.Button
    Friend WithEvents lblFont As System.Windows.Forms.Label
    Friend WithEvents lblFontStatus As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPreferences))
        Me.lblFontColor = New System.Windows.Forms.Label
        Me.btnFontColor = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnReset = New System.Windows.Forms.Button
        Me.lblBackgroundColor = New System.Windows.Forms.Label
        Me.lblFrameColor = New System.Windows.Forms.Label
        Me.btnBackgroundColor = New System.Windows.Forms.Button
        Me.btnFrameColor = New System.Windows.Forms.Button
        Me.chkScrollbar = New System.Windows.Forms.CheckBox
        Me.lblFont = New System.Windows.Forms.Label
        Me.btnFont = New System.Windows.Forms.Button
        Me.lblFontStatus = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblFontColor
        '
        Me.lblFontColor.Location = New System.Drawing.Point(16, 16)
        Me.lblFontColor.Name = "lblFontColor"
        Me.lblFontColor.Size = New System.Drawing.Size(72, 23)
        Me.lblFontColor.TabIndex = 0
        Me.lblFontColor.Text = "Font Color:"
        '
        'btnFontColor
        '
        Me.btnFontColor.BackColor = System.Drawing.Color.Lime
        Me.btnFontColor.Location = New System.Drawing.Point(144, 8)
        Me.btnFontColor.Name = "btnFontColor"
        Me.btnFontColor.TabIndex = 1
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(32, 240)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(128, 240)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "&Cancel"
        '
        'btnReset
        '
        Me.btnReset.Location = New System.Drawing.Point(32, 200)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(168, 23)
        Me.btnReset.TabIndex = 5
        Me.btnReset.Text = "&Reset to Default values"
        '
        'lblBackgroundColor
        '
        Me.lblBackgroundColor.Location = New System.Drawing.Point(16, 48)
        Me.lblBackgroundColor.Name = "lblBackgroundColor"
        Me.lblBackgroundColor.Size = New System.Drawing.Size(104, 23)
        Me.lblBackgroundColor.TabIndex = 6
        Me.lblBackgroundColor.Text = "Background Color:"
        '
        'lblFrameColor
        '
        Me.lblFrameColor.Location = New System.Drawing.Point(16, 80)
        Me.lblFrameColor.Name = "lblFrameColor"
        Me.lblFrameColor.Size = New System.Drawing.Size(72, 23)
        Me.lblFrameColor.TabIndex = 7
        Me.lblFrameColor.Text = "Frame Color:"
        '
        'btnBackgroundColor
        '
        Me.btnBackgroundColor.BackColor = System.Drawing.Color.Black
        Me.btnBackgroundColor.Location = New System.Drawing.Point(144, 40)
        Me.btnBackgroundColor.Name = "btnBackgroundColor"
        Me.btnBackgroundColor.TabIndex = 8
        '
        'btnFrameColor
        '
        Me.btnFrameColor.BackColor = System.Drawing.Color.Black
        Me.btnFrameColor.Location = New System.Drawing.Point(144, 72)
        Me.btnFrameColor.Name = "btnFrameColor"
        Me.btnFrameColor.TabIndex = 9
        '
        'chkScrollbar
        '
        Me.chkScrollbar.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkScrollbar.Location = New System.Drawing.Point(16, 160)
        Me.chkScrollbar.Name = "chkScrollbar"
        Me.chkScrollbar.TabIndex = 10
        Me.chkScrollbar.Text = "Show scrollbar?"
        '
        'lblFont
        '
        Me.lblFont.Location = New System.Drawing.Point(16, 112)
        Me.lblFont.Name = "lblFont"
        Me.lblFont.Size = New System.Drawing.Size(72, 23)
        Me.lblFont.TabIndex = 11
        Me.lblFont.Text = "Font:"
        '
        'btnFont
        '
        Me.btnFont.BackColor = System.Drawing.SystemColors.Control
        Me.btnFont.Location = New System.Drawing.Point(144, 104)
        Me.btnFont.Name = "btnFont"
        Me.btnFont.TabIndex = 12
        Me.btnFont.Text = "Font picker"
        '
        'lblFontStatus
        '
        Me.lblFontStatus.Location = New System.Drawing.Point(16, 136)
        Me.lblFontStatus.Name = "lblFontStatus"
        Me.lblFontStatus.Size = New System.Drawing.Size(208, 24)
        Me.lblFontStatus.TabIndex = 13
        '
        'frmPreferences
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(232, 278)
        Me.Controls.Add(Me.lblFontStatus)
        Me.Controls.Add(Me.btnFont)
        Me.Controls.Add(Me.lblFont)
        Me.Controls.Add(Me.chkScrollbar)
        Me.Controls.Add(Me.btnFrameColor)
        Me.Controls.Add(Me.btnBackgroundColor)
        Me.Controls.Add(Me.lblFrameColor)
        Me.Controls.Add(Me.lblBackgroundColor)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnFontColor)
        Me.Controls.Add(Me.lblFontColor)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPreferences"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "WestEdit - Properties"
        Me.ResumeLayout(False)

    End Sub

End Class
