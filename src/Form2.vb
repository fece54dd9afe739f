' Form1 closes Form2 when it closes; nothing else uses it.
Public Class Form2
    Inherits System.Windows.Forms.Form
End Class
