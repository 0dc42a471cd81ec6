''' <summary>
''' Shows a modal message dialog that replaces the standard message box and uses localized button
''' captions. The constructor fills in the caption, text and icon, and plays the given sound stream
''' through ProgramEngine. It then picks captions and visibility for up to four buttons from the
''' MessageBoxButtons value and positions them with MakeButtons. Next it sizes the label and the
''' form to the measured text. The chosen button set is kept in DialogButtons, so each click handler
''' can turn its button's position into the matching DialogResult before closing.
''' </summary>
Public Class frmMsgBox
    ''' <summary>
    ''' Assigned only at the end of the constructor. The click handlers read it to decide what a
    ''' given button position means.
    ''' </summary>
    Dim DialogButtons As System.Windows.Forms.MessageBoxButtons
    Public Sub New(ByVal Text As String, ByVal Caption As String, ByVal DialogButtons As System.Windows.Forms.MessageBoxButtons, _
                   ByVal DialogIcon As System.Drawing.Bitmap, ByVal DialogSound As System.IO.Stream, _
                   ByVal Topmost As Boolean)
        InitializeComponent()
        Me.Text = Caption
        Me.lblText.Text = Text
        Me.picDialogIcon.Image = DialogIcon
        ProgramEngine.PlaySound(DialogSound)

        ' Button 1 always carries the first choice of the set (Abort, OK, Retry or Yes), so the
        ' handlers can map results by position alone. Any value outside the six handled sets
        ' throws before the form is sized.
        Select Case DialogButtons
            Case MessageBoxButtons.AbortRetryIgnore

                cmdButton1.Text = "Прервать"
                cmdButton2.Text = "Повторить"
                cmdButton3.Text = "Пропустить"
                cmdButton4.Visible = False
                MakeButtons(3)

            Case MessageBoxButtons.OK

                cmdButton1.Text = "OK"
                cmdButton2.Visible = False
                cmdButton3.Visible = False
                cmdButton4.Visible = False
                MakeButtons(1)

            Case MessageBoxButtons.OKCancel

                cmdButton1.Text = "OK"
                cmdButton2.Text = "Отмена"
                cmdButton3.Visible = False
                cmdButton4.Visible = False
                MakeButtons(2)

            Case MessageBoxButtons.RetryCancel

                cmdButton1.Text = "Повторить"
                cmdButton2.Text = "Отмена"
                cmdButton3.Visible = False
                cmdButton4.Visible = False
                MakeButtons(2)

            Case MessageBoxButtons.YesNo

                cmdButton1.Text = "Да"
                cmdButton2.Text = "Нет"
                cmdButton3.Visible = False
                cmdButton4.Visible = False
                MakeButtons(2)

            Case MessageBoxButtons.YesNoCancel

                cmdButton1.Text = "Да"
                cmdButton2.Text = "Нет"
                cmdButton3.Text = "Отмена"
                cmdButton4.Visible = False
                MakeButtons(3)

            Case Else

                Throw New Exception("Нахуй ваши приколы с MSGBOX'ом, лолz")

        End Select
        ' Text wraps within 450 pixels of width, and the 1000 height caps very long text. Example:
        ' text measuring 300 by 40 gives a label of 300 by 56 after the 16-pixel pad. The form
        ' then becomes 130 high (74 added) and 412 wide (80 on the left, 32 on the right).
        Dim MaxBox As Drawing.SizeF
        MaxBox.Width = 450
        MaxBox.Height = 1000
        Using Measure As Graphics = Me.CreateGraphics
            Me.lblText.Height = CInt(Measure.MeasureString(Text, Me.lblText.Font, MaxBox).Height + 16)
            Me.lblText.Width = CInt(Measure.MeasureString(Text, Me.lblText.Font, MaxBox).Width)
        End Using
        Me.Height = Me.lblText.Height + 74
        Me.Width = 80 + Me.lblText.Width + 32
        Me.TopMost = Topmost

        Me.DialogButtons = DialogButtons
    End Sub

    ''' <summary>
    ''' Centers Count buttons horizontally using Me.Width as it stands at the moment of the call.
    ''' Button 1 is placed first, and each later button starts 8 pixels after the previous one ends.
    ''' Example with width 400 and two 75-wide buttons: 200 - 37.5 - 37.5 - 8 = 117, so button 2
    ''' starts at 117 + 75 + 8 = 200. Counts outside 1 to 4 throw.
    ''' </summary>
    Private Sub MakeButtons(ByVal Count As Long)
        Select Case Count
            Case 1
                Me.cmdButton1.Left = CInt((Me.Width / 2) - (Me.cmdButton1.Width / 2))
            Case 2
                Me.cmdButton1.Left = CInt(((Me.Width / 2) - (Me.cmdButton1.Width / 2)) - (Me.cmdButton2.Width / 2) - 8)
                Me.cmdButton2.Left = Me.cmdButton1.Left + Me.cmdButton1.Width + 8
            Case 3
                Me.cmdButton1.Left = CInt(((Me.Width / 2) - (Me.cmdButton1.Width / 2)) - (Me.cmdButton2.Width / 2) - (Me.cmdButton3.Width / 2) - 8 - 8)
                Me.cmdButton2.Left = Me.cmdButton1.Left + Me.cmdButton1.Width + 8
                Me.cmdButton3.Left = Me.cmdButton2.Left + Me.cmdButton2.Width + 8
            Case 4
                Me.cmdButton1.Left = CInt(((Me.Width / 2) - (Me.cmdButton1.Width / 2)) - (Me.cmdButton2.Width / 2) - (Me.cmdButton3.Width / 2) - 8 - 8 - 8)
                Me.cmdButton2.Left = Me.cmdButton1.Left + Me.cmdButton1.Width + 8
                Me.cmdButton3.Left = Me.cmdButton2.Left + Me.cmdButton2.Width + 8
                Me.cmdButton4.Left = Me.cmdButton3.Left + Me.cmdButton3.Width + 8
            Case Else
                Throw New Exception("Нахуй ваши приколы с MSGBOX'ом, лолz")
        End Select
    End Sub

    ''' <summary>
    ''' On a form shown with ShowDialog, setting DialogResult already ends the dialog. The following
    ''' Close also ends it when the form was shown with Show.
    ''' </summary>
    Private Sub cmdButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdButton1.Click
        Select Case Me.DialogButtons
            Case MessageBoxButtons.AbortRetryIgnore
                Me.DialogResult = Windows.Forms.DialogResult.Abort
            Case MessageBoxButtons.OK
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Case MessageBoxButtons.OKCancel
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Case MessageBoxButtons.RetryCancel
                Me.DialogResult = Windows.Forms.DialogResult.Retry
            Case MessageBoxButtons.YesNo
                Me.DialogResult = Windows.Forms.DialogResult.Yes
            Case MessageBoxButtons.YesNoCancel
                Me.DialogResult = Windows.Forms.DialogResult.Yes
        End Select
        Me.Close()
    End Sub

    ''' <summary>
    ''' With OK alone, button 2 is hidden, so no case is needed for it. For AbortRetryIgnore, the
    ''' middle button means Retry.
    ''' </summary>
    Private Sub cmdButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdButton2.Click
        Select Case Me.DialogButtons
            Case MessageBoxButtons.AbortRetryIgnore
                Me.DialogResult = Windows.Forms.DialogResult.Retry
            Case MessageBoxButtons.OKCancel
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Case MessageBoxButtons.RetryCancel
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Case MessageBoxButtons.YesNo
                Me.DialogResult = Windows.Forms.DialogResult.No
            Case MessageBoxButtons.YesNoCancel
                Me.DialogResult = Windows.Forms.DialogResult.No
        End Select
        Me.Close()
    End Sub

    ''' <summary>
    ''' Button 3 is visible only for the two three-button sets. For any other set the case list
    ''' leaves DialogResult untouched.
    ''' </summary>
    Private Sub cmdButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdButton3.Click
        Select Case Me.DialogButtons
            Case MessageBoxButtons.AbortRetryIgnore
                Me.DialogResult = Windows.Forms.DialogResult.Ignore
            Case MessageBoxButtons.YesNoCancel
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End Select
        Me.Close()
    End Sub

    ''' <summary>
    ''' Button 4 is hidden for every set the constructor accepts. A click closes the form without
    ''' setting DialogResult, which for a modal form yields Cancel.
    ''' </summary>
    Private Sub cmdButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdButton4.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' All setup happens in the constructor before Load runs, so this handler has nothing left to
    ''' do.
    ''' </summary>
    Private Sub frmMsgBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
