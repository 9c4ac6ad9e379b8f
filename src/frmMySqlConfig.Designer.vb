<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMySqlConfig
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
        Me.labelHost = New System.Windows.Forms.Label
        Me.txtHost = New System.Windows.Forms.TextBox
        Me.labelPorta = New System.Windows.Forms.Label
        Me.txtPorta = New System.Windows.Forms.TextBox
        Me.labelUsuario = New System.Windows.Forms.Label
        Me.txtUsuario = New System.Windows.Forms.TextBox
        Me.labelSenha = New System.Windows.Forms.Label
        Me.txtSenha = New System.Windows.Forms.TextBox
        Me.btSalvar = New System.Windows.Forms.Button
        Me.btCancelar = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'labelHost
        '
        Me.labelHost.AutoSize = True
        Me.labelHost.Location = New System.Drawing.Point(12, 15)
        Me.labelHost.Name = "labelHost"
        Me.labelHost.Text = "Servidor:"
        '
        'txtHost
        '
        Me.txtHost.Location = New System.Drawing.Point(90, 12)
        Me.txtHost.Name = "txtHost"
        Me.txtHost.Size = New System.Drawing.Size(200, 20)
        Me.txtHost.TabIndex = 0
        '
        'labelPorta
        '
        Me.labelPorta.AutoSize = True
        Me.labelPorta.Location = New System.Drawing.Point(12, 41)
        Me.labelPorta.Name = "labelPorta"
        Me.labelPorta.Text = "Porta:"
        '
        'txtPorta
        '
        Me.txtPorta.Location = New System.Drawing.Point(90, 38)
        Me.txtPorta.Name = "txtPorta"
        Me.txtPorta.Size = New System.Drawing.Size(60, 20)
        Me.txtPorta.TabIndex = 1
        '
        'labelUsuario
        '
        Me.labelUsuario.AutoSize = True
        Me.labelUsuario.Location = New System.Drawing.Point(12, 67)
        Me.labelUsuario.Name = "labelUsuario"
        Me.labelUsuario.Text = "Usuário:"
        '
        'txtUsuario
        '
        Me.txtUsuario.Location = New System.Drawing.Point(90, 64)
        Me.txtUsuario.Name = "txtUsuario"
        Me.txtUsuario.Size = New System.Drawing.Size(200, 20)
        Me.txtUsuario.TabIndex = 2
        '
        'labelSenha
        '
        Me.labelSenha.AutoSize = True
        Me.labelSenha.Location = New System.Drawing.Point(12, 93)
        Me.labelSenha.Name = "labelSenha"
        Me.labelSenha.Text = "Senha:"
        '
        'txtSenha
        '
        Me.txtSenha.Location = New System.Drawing.Point(90, 90)
        Me.txtSenha.Name = "txtSenha"
        Me.txtSenha.Size = New System.Drawing.Size(200, 20)
        Me.txtSenha.TabIndex = 3
        Me.txtSenha.UseSystemPasswordChar = True
        '
        'btSalvar
        '
        Me.btSalvar.Location = New System.Drawing.Point(134, 124)
        Me.btSalvar.Name = "btSalvar"
        Me.btSalvar.Size = New System.Drawing.Size(75, 25)
        Me.btSalvar.TabIndex = 4
        Me.btSalvar.Text = "&Salvar"
        '
        'btCancelar
        '
        Me.btCancelar.Location = New System.Drawing.Point(215, 124)
        Me.btCancelar.Name = "btCancelar"
        Me.btCancelar.Size = New System.Drawing.Size(75, 25)
        Me.btCancelar.TabIndex = 5
        Me.btCancelar.Text = "&Cancelar"
        '
        'frmMySqlConfig
        '
        Me.AcceptButton = Me.btSalvar
        Me.CancelButton = Me.btCancelar
        Me.ClientSize = New System.Drawing.Size(304, 161)
        Me.Controls.Add(Me.labelHost)
        Me.Controls.Add(Me.txtHost)
        Me.Controls.Add(Me.labelPorta)
        Me.Controls.Add(Me.txtPorta)
        Me.Controls.Add(Me.labelUsuario)
        Me.Controls.Add(Me.txtUsuario)
        Me.Controls.Add(Me.labelSenha)
        Me.Controls.Add(Me.txtSenha)
        Me.Controls.Add(Me.btSalvar)
        Me.Controls.Add(Me.btCancelar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMySqlConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuração do Banco de Dados MySQL"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents labelHost As System.Windows.Forms.Label
    Friend WithEvents txtHost As System.Windows.Forms.TextBox
    Friend WithEvents labelPorta As System.Windows.Forms.Label
    Friend WithEvents txtPorta As System.Windows.Forms.TextBox
    Friend WithEvents labelUsuario As System.Windows.Forms.Label
    Friend WithEvents txtUsuario As System.Windows.Forms.TextBox
    Friend WithEvents labelSenha As System.Windows.Forms.Label
    Friend WithEvents txtSenha As System.Windows.Forms.TextBox
    Friend WithEvents btSalvar As System.Windows.Forms.Button
    Friend WithEvents btCancelar As System.Windows.Forms.Button

End Class
