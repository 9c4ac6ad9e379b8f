Public Class frmTotalContaOdi
    Inherits System.Windows.Forms.Form
End Class
