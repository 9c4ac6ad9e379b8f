Public Class frmRelAdicoesBensIndividuais
    Inherits System.Windows.Forms.Form
End Class
