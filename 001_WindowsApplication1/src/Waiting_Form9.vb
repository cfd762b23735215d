' Until Form9*.vb enter the build (issue 5), this empty part of Form9 lets Module1.LogError close
' it. Delete this file when they do.
Partial Public Class Form9
    Inherits System.Windows.Forms.Form
End Class
