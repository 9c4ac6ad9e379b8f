<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogin))
        Me.txtUsuario = New System.Windows.Forms.TextBox
        Me.labelUsuario = New System.Windows.Forms.Label
        Me.labelSenha = New System.Windows.Forms.Label
        Me.txtSenha = New System.Windows.Forms.TextBox
        Me.btMySqlConfig = New System.Windows.Forms.Button
        Me.btCancelar = New System.Windows.Forms.Button
        Me.btEntrar = New System.Windows.Forms.Button
        Me.labelServidor = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'txtUsuario
        '
        Me.txtUsuario.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUsuario.Location = New System.Drawing.Point(41, 158)
        Me.txtUsuario.Name = "txtUsuario"
        Me.txtUsuario.Size = New System.Drawing.Size(300, 23)
        Me.txtUsuario.TabIndex = 1
        '
        'labelUsuario
        '
        Me.labelUsuario.AutoSize = True
        Me.labelUsuario.BackColor = System.Drawing.Color.Transparent
        Me.labelUsuario.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelUsuario.ForeColor = System.Drawing.Color.White
        Me.labelUsuario.Location = New System.Drawing.Point(38, 139)
        Me.labelUsuario.Name = "labelUsuario"
        Me.labelUsuario.Size = New System.Drawing.Size(68, 16)
        Me.labelUsuario.TabIndex = 0
        Me.labelUsuario.Text = "Usuário:"
        '
        'labelSenha
        '
        Me.labelSenha.AutoSize = True
        Me.labelSenha.BackColor = System.Drawing.Color.Transparent
        Me.labelSenha.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelSenha.ForeColor = System.Drawing.Color.White
        Me.labelSenha.Location = New System.Drawing.Point(38, 194)
        Me.labelSenha.Name = "labelSenha"
        Me.labelSenha.Size = New System.Drawing.Size(58, 16)
        Me.labelSenha.TabIndex = 2
        Me.labelSenha.Text = "Senha:"
        '
        'txtSenha
        '
        Me.txtSenha.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSenha.Location = New System.Drawing.Point(41, 213)
        Me.txtSenha.Name = "txtSenha"
        Me.txtSenha.Size = New System.Drawing.Size(300, 23)
        Me.txtSenha.TabIndex = 3
        Me.txtSenha.UseSystemPasswordChar = True
        '
        'btMySqlConfig
        '
        Me.btMySqlConfig.BackColor = System.Drawing.Color.Transparent
        Me.btMySqlConfig.FlatAppearance.BorderSize = 0
        Me.btMySqlConfig.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btMySqlConfig.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btMySqlConfig.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btMySqlConfig.Image = CType(resources.GetObject("btMySqlConfig.Image"), System.Drawing.Image)
        Me.btMySqlConfig.Location = New System.Drawing.Point(41, 268)
        Me.btMySqlConfig.Name = "btMySqlConfig"
        Me.btMySqlConfig.Size = New System.Drawing.Size(34, 34)
        Me.btMySqlConfig.TabIndex = 6
        Me.btMySqlConfig.UseVisualStyleBackColor = False
        '
        'btCancelar
        '
        Me.btCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.btCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btCancelar.Image = CType(resources.GetObject("btCancelar.Image"), System.Drawing.Image)
        Me.btCancelar.Location = New System.Drawing.Point(276, 263)
        Me.btCancelar.Name = "btCancelar"
        Me.btCancelar.Size = New System.Drawing.Size(65, 45)
        Me.btCancelar.TabIndex = 5
        Me.btCancelar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btCancelar.UseVisualStyleBackColor = True
        '
        'btEntrar
        '
        Me.btEntrar.Image = CType(resources.GetObject("btEntrar.Image"), System.Drawing.Image)
        Me.btEntrar.Location = New System.Drawing.Point(205, 263)
        Me.btEntrar.Name = "btEntrar"
        Me.btEntrar.Size = New System.Drawing.Size(65, 45)
        Me.btEntrar.TabIndex = 4
        Me.btEntrar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btEntrar.UseVisualStyleBackColor = True
        '
        'labelServidor
        '
        Me.labelServidor.BackColor = System.Drawing.Color.Transparent
        Me.labelServidor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelServidor.ForeColor = System.Drawing.Color.White
        Me.labelServidor.Location = New System.Drawing.Point(12, 321)
        Me.labelServidor.Name = "labelServidor"
        Me.labelServidor.Size = New System.Drawing.Size(360, 13)
        Me.labelServidor.TabIndex = 8
        Me.labelServidor.Text = "HostName"
        Me.labelServidor.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmLogin
        '
        Me.AcceptButton = Me.btEntrar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CancelButton = Me.btCancelar
        Me.ClientSize = New System.Drawing.Size(384, 343)
        Me.Controls.Add(Me.labelServidor)
        Me.Controls.Add(Me.btCancelar)
        Me.Controls.Add(Me.btEntrar)
        Me.Controls.Add(Me.btMySqlConfig)
        Me.Controls.Add(Me.txtSenha)
        Me.Controls.Add(Me.labelSenha)
        Me.Controls.Add(Me.labelUsuario)
        Me.Controls.Add(Me.txtUsuario)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLogin"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Imob .NET - Login"
        Me.TransparencyKey = System.Drawing.Color.Magenta
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtUsuario As System.Windows.Forms.TextBox
    Friend WithEvents labelUsuario As System.Windows.Forms.Label
    Friend WithEvents labelSenha As System.Windows.Forms.Label
    Friend WithEvents txtSenha As System.Windows.Forms.TextBox
    Friend WithEvents btMySqlConfig As System.Windows.Forms.Button
    Friend WithEvents btCancelar As System.Windows.Forms.Button
    Friend WithEvents btEntrar As System.Windows.Forms.Button
    Friend WithEvents labelServidor As System.Windows.Forms.Label
End Class
