Public Class frmRelMutacaoAis
    Inherits System.Windows.Forms.Form
End Class
