<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMySqlBackUp
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.labelArquivo = New System.Windows.Forms.Label
        Me.txtArquivo = New System.Windows.Forms.TextBox
        Me.btProcurar = New System.Windows.Forms.Button
        Me.btCriar = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'labelArquivo
        '
        Me.labelArquivo.AutoSize = True
        Me.labelArquivo.Location = New System.Drawing.Point(12, 15)
        Me.labelArquivo.Name = "labelArquivo"
        Me.labelArquivo.Text = "Arquivo:"
        '
        'txtArquivo
        '
        Me.txtArquivo.Location = New System.Drawing.Point(70, 12)
        Me.txtArquivo.Name = "txtArquivo"
        Me.txtArquivo.Size = New System.Drawing.Size(300, 20)
        Me.txtArquivo.TabIndex = 0
        '
        'btProcurar
        '
        Me.btProcurar.Location = New System.Drawing.Point(376, 10)
        Me.btProcurar.Name = "btProcurar"
        Me.btProcurar.Size = New System.Drawing.Size(30, 24)
        Me.btProcurar.TabIndex = 1
        Me.btProcurar.Text = "..."
        '
        'btCriar
        '
        Me.btCriar.Location = New System.Drawing.Point(270, 46)
        Me.btCriar.Name = "btCriar"
        Me.btCriar.Size = New System.Drawing.Size(136, 25)
        Me.btCriar.TabIndex = 2
        Me.btCriar.Text = "&Criar Backup"
        '
        'frmMySqlBackUp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 84)
        Me.Controls.Add(Me.labelArquivo)
        Me.Controls.Add(Me.txtArquivo)
        Me.Controls.Add(Me.btProcurar)
        Me.Controls.Add(Me.btCriar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMySqlBackUp"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Criar Backup do Banco de Dados"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents labelArquivo As System.Windows.Forms.Label
    Friend WithEvents txtArquivo As System.Windows.Forms.TextBox
    Friend WithEvents btProcurar As System.Windows.Forms.Button
    Friend WithEvents btCriar As System.Windows.Forms.Button

End Class
