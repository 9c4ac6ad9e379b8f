Public Class frmRelICPC
    Inherits System.Windows.Forms.Form
End Class
