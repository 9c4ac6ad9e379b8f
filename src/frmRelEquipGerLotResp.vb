Public Class frmRelEquipGerLotResp
    Inherits System.Windows.Forms.Form
End Class
