<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMsgBox
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmdButton1 = New System.Windows.Forms.Button
        Me.cmdButton2 = New System.Windows.Forms.Button
        Me.picDialogIcon = New System.Windows.Forms.PictureBox
        Me.lblText = New System.Windows.Forms.Label
        Me.cmdButton3 = New System.Windows.Forms.Button
        Me.cmdButton4 = New System.Windows.Forms.Button
        CType(Me.picDialogIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdButton1
        '
        Me.cmdButton1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdButton1.Location = New System.Drawing.Point(16, 120)
        Me.cmdButton1.Name = "cmdButton1"
        Me.cmdButton1.Size = New System.Drawing.Size(80, 23)
        Me.cmdButton1.TabIndex = 0
        Me.cmdButton1.Text = "Да"
        '
        'cmdButton2
        '
        Me.cmdButton2.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdButton2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdButton2.Location = New System.Drawing.Point(96, 120)
        Me.cmdButton2.Name = "cmdButton2"
        Me.cmdButton2.Size = New System.Drawing.Size(80, 23)
        Me.cmdButton2.TabIndex = 1
        Me.cmdButton2.Text = "Нет"
        '
        'picDialogIcon
        '
        Me.picDialogIcon.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.picDialogIcon.Location = New System.Drawing.Point(8, 8)
        Me.picDialogIcon.Name = "picDialogIcon"
        Me.picDialogIcon.Size = New System.Drawing.Size(64, 64)
        Me.picDialogIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picDialogIcon.TabIndex = 1
        Me.picDialogIcon.TabStop = False
        '
        'lblText
        '
        Me.lblText.BackColor = System.Drawing.Color.Transparent
        Me.lblText.Location = New System.Drawing.Point(80, 8)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(272, 96)
        Me.lblText.TabIndex = 2
        '
        'cmdButton3
        '
        Me.cmdButton3.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdButton3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdButton3.Location = New System.Drawing.Point(176, 120)
        Me.cmdButton3.Name = "cmdButton3"
        Me.cmdButton3.Size = New System.Drawing.Size(80, 23)
        Me.cmdButton3.TabIndex = 1
        Me.cmdButton3.Text = "Нет"
        '
        'cmdButton4
        '
        Me.cmdButton4.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.cmdButton4.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdButton4.Location = New System.Drawing.Point(256, 120)
        Me.cmdButton4.Name = "cmdButton4"
        Me.cmdButton4.Size = New System.Drawing.Size(80, 23)
        Me.cmdButton4.TabIndex = 1
        Me.cmdButton4.Text = "Нет"
        '
        'frmMsgBox
        '
        Me.AcceptButton = Me.cmdButton1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CancelButton = Me.cmdButton2
        Me.ClientSize = New System.Drawing.Size(360, 152)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdButton4)
        Me.Controls.Add(Me.cmdButton3)
        Me.Controls.Add(Me.cmdButton2)
        Me.Controls.Add(Me.cmdButton1)
        Me.Controls.Add(Me.lblText)
        Me.Controls.Add(Me.picDialogIcon)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMsgBox"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "MessageForm"
        Me.Text = "frmMsgBox"
        CType(Me.picDialogIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdButton1 As System.Windows.Forms.Button
    Friend WithEvents cmdButton2 As System.Windows.Forms.Button
    Friend WithEvents picDialogIcon As System.Windows.Forms.PictureBox
    Friend WithEvents lblText As System.Windows.Forms.Label
    Friend WithEvents cmdButton3 As System.Windows.Forms.Button
    Friend WithEvents cmdButton4 As System.Windows.Forms.Button
End Class
