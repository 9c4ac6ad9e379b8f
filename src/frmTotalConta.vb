Public Class frmTotalConta
    Inherits System.Windows.Forms.Form
End Class
