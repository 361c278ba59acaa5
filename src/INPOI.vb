Public Class INPOI
    Inherits System.Windows.Forms.Form
End Class
