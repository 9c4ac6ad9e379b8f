Public Class frmRelOdi
    Inherits System.Windows.Forms.Form
End Class
