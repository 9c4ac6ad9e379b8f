Public Class frmRelEquipGeral
    Inherits System.Windows.Forms.Form
End Class
