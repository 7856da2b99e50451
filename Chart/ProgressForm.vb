''' <summary>
''' An empty class body: ProgressForm declares no fields, properties or handlers here.
''' </summary>
Public Class ProgressForm

End Class
