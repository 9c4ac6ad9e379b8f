Public Class frmRelTotAdContas
    Inherits System.Windows.Forms.Form
End Class
