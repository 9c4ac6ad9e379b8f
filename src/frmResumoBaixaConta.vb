Public Class frmResumoBaixaConta
    Inherits System.Windows.Forms.Form
End Class
