Public Class frmRelAuditoriaInterna
    Inherits System.Windows.Forms.Form
End Class
