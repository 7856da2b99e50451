''' <summary>
''' An HTML editor: the HTML source is edited in a text box, and Text reads and writes it.
''' </summary>
Public Class UserControl1
    Inherits UserControl

    Private WithEvents Editor As New TextBox With {.Multiline = True, .ScrollBars = ScrollBars.Both, .AcceptsTab = True}

    Public Sub New()
        Controls.Add(Editor)
    End Sub

    <System.ComponentModel.Browsable(True)>
    Public Overrides Property Text As String
        Get
            Return Editor.Text
        End Get
        Set(value As String)
            Editor.Text = value
        End Set
    End Property

    ' The editor fills the control. Not docked: Mono lays out a docked multiline box that is added
    ' to a window already shown one line high.
    Protected Overrides Sub OnResize(e As EventArgs)
        MyBase.OnResize(e)
        Editor.Bounds = ClientRectangle
    End Sub

    Private Sub Editor_TextChanged(sender As Object, e As EventArgs) Handles Editor.TextChanged
        OnTextChanged(e)
    End Sub

End Class
