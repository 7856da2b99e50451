''' <summary>
''' Lets the user view and edit a code snippet stored in Form1's model for the selected form or for
''' one of its controls. SaveButton.Tag selects the entry: "OnLoad" addresses the form-level entry
''' under that key, and any other tag is paired with Form1.SelectedControl.Name. Load fills Code
''' from GetModel, Save writes it through UpdateModel and closes, and Cancel closes without writing.
''' </summary>
Public Class CodeBehind

    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click

        If SaveButton.Tag = "OnLoad" Then
            Form1.UpdateModel(Form1.SelectedForm, CStr(SaveButton.Tag), Code.Text)
        Else
            Form1.UpdateModel(Form1.SelectedForm, Form1.SelectedControl.Name, CStr(SaveButton.Tag), Code.Text)
        End If

        Me.Close()
    End Sub
    Private Sub CodeBehind_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' A missing entry shows as an empty box, so saving it unchanged stores an empty string.
        If SaveButton.Tag = "OnLoad" Then
            If Form1.GetModel(Form1.SelectedForm, CStr(SaveButton.Tag)) Is Nothing Then
                Code.Text = ""
            Else
                Code.Text = Form1.GetModel(Form1.SelectedForm, CStr(SaveButton.Tag))
            End If
        Else

            If Form1.GetModel(Form1.SelectedForm, Form1.SelectedControl.Name, CStr(SaveButton.Tag)) Is Nothing Then
                Code.Text = ""
            Else
                Code.Text = Form1.GetModel(Form1.SelectedForm, Form1.SelectedControl.Name, CStr(SaveButton.Tag))
            End If
        End If
    End Sub

    Private Sub CancelButton_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub
End Class
