Public Class frmRelMovBensMassa
    Inherits System.Windows.Forms.Form
End Class
