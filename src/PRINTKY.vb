Public Class PRINTKY
    Inherits System.Windows.Forms.Form
End Class
