Public Class frmDeprePisPasep
    Inherits System.Windows.Forms.Form
End Class
