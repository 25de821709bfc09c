''' <summary>
''' An empty form. MainModule only keeps an instance of it (ACMUlite); nothing shows it.
''' </summary>
Public Class ThinForm
    Inherits System.Windows.Forms.Form
End Class
