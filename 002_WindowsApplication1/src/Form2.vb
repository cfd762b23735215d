' The agent card: Module1.piopleSTAT fills it from the sector's database.
Public Class Form2
End Class
