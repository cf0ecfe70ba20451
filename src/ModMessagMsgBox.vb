Module ModMessagMsgBox
    ''' <summary>
    ''' Message is the 0-based place of the button clicked in the last MBox, 0 being the first
    ''' caption. Result holds what the callers assign from MBox.
    ''' </summary>
    Public Message As Integer, Result As Integer

    ''' <summary>
    ''' Shows a modal dialog with the title, the prompt and one button for each caption given (an
    ''' omitted or empty caption adds none), waits for a click and returns its place.
    ''' </summary>
    Public Function MBox(Prompt As String, Button1 As String, Optional Button2 As String = "", Optional Button3 As String = "", Optional Style As Integer = 1, Optional Title As String = "") As Integer

        Dim Box As New Form, Buttons As New FlowLayoutPanel, Caption As String, i As Integer
        Box.Text = Title
        Box.FormBorderStyle = FormBorderStyle.FixedDialog
        Box.ControlBox = False
        Box.StartPosition = FormStartPosition.CenterParent
        Box.AutoSize = True
        Box.AutoSizeMode = AutoSizeMode.GrowAndShrink

        ' Style is the icon: 1 a notice (information), 2 a question.
        Dim Picture As New PictureBox
        Picture.Image = If(Style = 2, SystemIcons.Question, SystemIcons.Information).ToBitmap()
        Picture.SetBounds(12, 12, 32, 32)
        Dim Words As New Label
        Words.Text = Prompt
        Words.AutoSize = True
        Words.Location = New Point(56, 12)
        Box.Controls.Add(Picture)
        Box.Controls.Add(Words)

        Buttons.AutoSize = True
        Buttons.Location = New Point(56, Math.Max(Words.Bottom, Picture.Bottom) + 12)
        For Each Caption In New String() {Button1, Button2, Button3}
            If Caption <> "" Then
                Dim Place As Integer = i
                Dim Choice As New Button
                Choice.Text = Caption
                AddHandler Choice.Click, Sub()
                                             Message = Place
                                             Box.Close()
                                         End Sub
                Buttons.Controls.Add(Choice)
            End If
            i = i + 1
        Next
        Box.Controls.Add(Buttons)

        Box.ShowDialog()
        Box.Dispose()
        Return Message

    End Function
End Module
