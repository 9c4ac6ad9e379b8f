Public Class frmRelTotalConta
    Inherits System.Windows.Forms.Form
End Class
