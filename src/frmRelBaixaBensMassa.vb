Public Class frmRelBaixaBensMassa
    Inherits System.Windows.Forms.Form
End Class
