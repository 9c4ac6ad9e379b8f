Public Class frmRelUcUar
    Inherits System.Windows.Forms.Form
End Class
