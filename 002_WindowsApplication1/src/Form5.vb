' A plain empty form: part 002 only closes it (Module1.LogError).
Public Class Form5
    Inherits System.Windows.Forms.Form
End Class
