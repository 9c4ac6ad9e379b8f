Public Class frmMySqlBackUp
    Inherits System.Windows.Forms.Form
End Class
