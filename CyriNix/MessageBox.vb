''' <summary>
''' A dialog form that shows any mix of Yes, No, OK and Cancel buttons, chosen by four public flags
''' that must be set before the form loads. Loading forces OK on when none of Yes, No or Cancel is
''' set, then shows each button to match its flag. Resizing stretches the panel and centres the
''' visible buttons in one row beneath it. Each button sets its DialogResult, closes the form and
''' calls Form1.SetFormFocus.
''' </summary>
Public Class MessageBox
    Public ShowYesButton As Boolean = False
    Public ShowNoButton As Boolean = False
    Public ShowOKButton As Boolean = False
    Public ShowCancelButton As Boolean = False

    Private Sub OKButton_Click(sender As Object, e As EventArgs) Handles OKButton.Click
        ' DialogResult is set before Close so a ShowDialog caller receives the matching value.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
        Form1.SetFormFocus()
    End Sub

    Private Sub CancelButton_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
        Form1.SetFormFocus()
    End Sub

    Private Sub YesButton_Click(sender As Object, e As EventArgs) Handles YesButton.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.Close()
        Form1.SetFormFocus()
    End Sub
    Private Sub NoButton_Click(sender As Object, e As EventArgs) Handles NoButton.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.No
        Me.Close()
        Form1.SetFormFocus()
    End Sub

    Private Sub MessageBox_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Panel1.Left = 10
        Panel1.Width = Me.Width - 30
        Panel1.Height = Me.Height - 85
        Dim ButtonsCount As Integer = 0

        ' The number of visible buttons sets the row width used for centring below.
        If Me.ShowYesButton = True Then ButtonsCount += 1
        If Me.ShowNoButton = True Then ButtonsCount += 1
        If Me.ShowOKButton = True Then ButtonsCount += 1
        If Me.ShowCancelButton = True Then ButtonsCount += 1

        ' Every button is assumed to be as wide as YesButton, with one 10-pixel gap counted; for
        ' width 400 and two 75-pixel buttons, (400 - 160) \ 2 - 8 gives 112.
        Dim NewLeft As Integer = ((Me.Width - (ButtonsCount * YesButton.Width + 10)) \ 2) - 8

        If Me.ShowYesButton = True Then
            ' Buttons sit 5 pixels under the panel, whose height is the form height minus 85.
            YesButton.Top = Panel1.Height + 5
            YesButton.Left = NewLeft
            ' Each shown button moves the next one right by its width plus 10, in Yes, No, OK,
            ' Cancel order.
            NewLeft = NewLeft + YesButton.Width + 10
        End If
        If Me.ShowNoButton = True Then
            NoButton.Top = Panel1.Height + 5
            NoButton.Left = NewLeft
            NewLeft = NewLeft + NoButton.Width + 10
        End If
        If Me.ShowOKButton = True Then
            OKButton.Top = Panel1.Height + 5
            OKButton.Left = NewLeft
            NewLeft = NewLeft + OKButton.Width + 10
        End If
        If Me.ShowCancelButton = True Then
            CancelButton.Top = Panel1.Height + 5
            CancelButton.Left = NewLeft
        End If
    End Sub

    Private Sub MessageBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' When none of these three is requested, OK becomes the default, so the dialog always has
        ' a button.
        If ShowYesButton = True Or ShowNoButton = True Or ShowCancelButton = True Then
        Else
            ShowOKButton = True
        End If
        YesButton.Visible = ShowYesButton
        NoButton.Visible = ShowNoButton
        OKButton.Visible = ShowOKButton
        CancelButton.Visible = ShowCancelButton
    End Sub

End Class
