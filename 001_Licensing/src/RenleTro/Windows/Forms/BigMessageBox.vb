Namespace RenleTro.Windows.Forms

    ''' <summary>
    ''' A message box in a larger font for touch-screen stations. It returns the button pressed,
    ''' as MessageBox.Show does.
    ''' </summary>
    Public Class BigMessageBox

        ''' <summary>
        ''' Maps the buttons choice to DialogResult values, then builds a topmost, centred modal
        ''' form in a 14-point font holding an optional system icon, the text and one button per
        ''' value. It returns the DialogResult of the button pressed. A button closes the form
        ''' because it carries its value as its DialogResult, and the form is disposed once
        ''' ShowDialog returns.
        ''' </summary>
        Public Shared Function Show(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, Optional ByVal icon As MessageBoxIcon = MessageBoxIcon.None, Optional ByVal defaultButton As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1, Optional ByVal options As MessageBoxOptions = 0) As DialogResult
            Dim results As DialogResult()
            ' Any value not listed here, OK included, gives a single OK button.
            Select Case buttons
                Case MessageBoxButtons.OKCancel : results = {DialogResult.OK, DialogResult.Cancel}
                Case MessageBoxButtons.AbortRetryIgnore : results = {DialogResult.Abort, DialogResult.Retry, DialogResult.Ignore}
                Case MessageBoxButtons.YesNoCancel : results = {DialogResult.Yes, DialogResult.No, DialogResult.Cancel}
                Case MessageBoxButtons.YesNo : results = {DialogResult.Yes, DialogResult.No}
                Case MessageBoxButtons.RetryCancel : results = {DialogResult.Retry, DialogResult.Cancel}
                Case Else : results = {DialogResult.OK}
            End Select

            Using f As New Form()
                f.Text = caption
                ' Only the size changes; the family stays the system message-box font.
                f.Font = New Font(SystemFonts.MessageBoxFont.FontFamily, 14.0F)
                f.FormBorderStyle = FormBorderStyle.FixedDialog
                f.MinimizeBox = False
                f.MaximizeBox = False
                f.ShowInTaskbar = False
                f.TopMost = True
                f.StartPosition = FormStartPosition.CenterScreen
                f.AutoSize = True
                f.AutoSizeMode = AutoSizeMode.GrowAndShrink
                ' Of the options flags, only RtlReading is read.
                If (options And MessageBoxOptions.RtlReading) <> 0 Then f.RightToLeft = RightToLeft.Yes

                Dim page As New FlowLayoutPanel With {.FlowDirection = FlowDirection.TopDown, .AutoSize = True, .Padding = New Padding(12)}
                Dim body As New FlowLayoutPanel With {.AutoSize = True}
                Dim img As Icon = Nothing
                ' Error and Stop share Hand's value, Warning shares Exclamation's and Information
                ' shares Asterisk's, so they land here too; None adds no picture.
                Select Case icon
                    Case MessageBoxIcon.Hand : img = SystemIcons.Hand
                    Case MessageBoxIcon.Question : img = SystemIcons.Question
                    Case MessageBoxIcon.Exclamation : img = SystemIcons.Exclamation
                    Case MessageBoxIcon.Asterisk : img = SystemIcons.Asterisk
                End Select
                If img IsNot Nothing Then body.Controls.Add(New PictureBox With {.Image = img.ToBitmap(), .SizeMode = PictureBoxSizeMode.AutoSize})
                ' A maximum width of 700 with height 0 wraps long text at 700 pixels while the
                ' height grows freely.
                body.Controls.Add(New Label With {.Text = text, .AutoSize = True, .MaximumSize = New Size(700, 0), .Margin = New Padding(8)})
                page.Controls.Add(body)

                Dim row As New FlowLayoutPanel With {.AutoSize = True, .Anchor = AnchorStyles.Right}
                For Each r As DialogResult In results
                    Dim b As New Button With {.Text = r.ToString(), .DialogResult = r, .AutoSize = True, .MinimumSize = New Size(110, 45)}
                    row.Controls.Add(b)
                    ' With YesNo or AbortRetryIgnore no button answers Esc, but closing from the
                    ' title bar still returns Cancel.
                    If r = DialogResult.Cancel OrElse results.Length = 1 Then f.CancelButton = b
                Next
                page.Controls.Add(row)
                f.Controls.Add(page)

                ' Button2 and Button3 are 256 and 512.
                Dim def As Button = DirectCast(row.Controls(Math.Min(CInt(defaultButton) \ 256, results.Length - 1)), Button)
                ' Example: YesNo with Button3 gives 512 \ 256 = 2, clamped to the last index 1, so
                ' No becomes the Enter button and gets focus.
                f.AcceptButton = def
                f.ActiveControl = def
                Return f.ShowDialog()
            End Using
        End Function

    End Class

End Namespace
