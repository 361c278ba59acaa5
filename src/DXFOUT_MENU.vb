Public Class DXFOUT_MENU
    Inherits System.Windows.Forms.Form
End Class
