Public Class frmRelTipoUc
    Inherits System.Windows.Forms.Form
End Class
