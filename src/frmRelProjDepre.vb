Public Class frmRelProjDepre
    Inherits System.Windows.Forms.Form
End Class
