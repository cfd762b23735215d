' Form3's designer: issue 7 fills it in (the controls of Form3.vb and Form3.2.vb, which stay out
' of the build until then). For now the equipment screen is an empty window that Form1 opens.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form
End Class
