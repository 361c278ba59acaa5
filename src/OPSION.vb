Public Class OPSION
    Inherits System.Windows.Forms.Form
End Class
