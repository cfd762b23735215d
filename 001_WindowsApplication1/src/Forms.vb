' Plain empty forms of part 001; LogError's halt path closes them.
Public Class Form2
    Inherits Form
End Class

Public Class Form3
    Inherits Form
End Class

Public Class Form4
    Inherits Form
End Class

Public Class Form6
    Inherits Form
End Class

Public Class Form10
    Inherits Form
End Class

Public Class Form11
    Inherits Form
End Class
