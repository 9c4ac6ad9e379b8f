<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAguarde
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
        Me.labelAguarde = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'labelAguarde
        '
        Me.labelAguarde.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelAguarde.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.labelAguarde.Name = "labelAguarde"
        Me.labelAguarde.Text = "Aguarde..."
        Me.labelAguarde.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmAguarde
        '
        Me.ClientSize = New System.Drawing.Size(220, 70)
        Me.ControlBox = False
        Me.Controls.Add(Me.labelAguarde)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmAguarde"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Aguarde"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents labelAguarde As System.Windows.Forms.Label

End Class
