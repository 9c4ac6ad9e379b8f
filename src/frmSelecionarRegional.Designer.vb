<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelecionarRegional
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lstEmpresas = New System.Windows.Forms.ListBox
        Me.btSelecionar = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lstEmpresas
        '
        Me.lstEmpresas.Location = New System.Drawing.Point(12, 12)
        Me.lstEmpresas.Name = "lstEmpresas"
        Me.lstEmpresas.Size = New System.Drawing.Size(300, 160)
        Me.lstEmpresas.TabIndex = 0
        '
        'btSelecionar
        '
        Me.btSelecionar.Location = New System.Drawing.Point(212, 180)
        Me.btSelecionar.Name = "btSelecionar"
        Me.btSelecionar.Size = New System.Drawing.Size(100, 25)
        Me.btSelecionar.TabIndex = 1
        Me.btSelecionar.Text = "&Selecionar"
        '
        'frmSelecionarRegional
        '
        Me.AcceptButton = Me.btSelecionar
        Me.ClientSize = New System.Drawing.Size(324, 215)
        Me.Controls.Add(Me.lstEmpresas)
        Me.Controls.Add(Me.btSelecionar)
        Me.ControlBox = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelecionarRegional"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Selecionar Empresa"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstEmpresas As System.Windows.Forms.ListBox
    Friend WithEvents btSelecionar As System.Windows.Forms.Button

End Class
