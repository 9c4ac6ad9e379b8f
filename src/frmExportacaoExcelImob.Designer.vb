<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExportacaoExcelImob
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExportacaoExcelImob))
        Me.tsMenuPrincipal = New System.Windows.Forms.ToolStrip()
        Me.btExportar = New System.Windows.Forms.ToolStripButton()
        Me.separador1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnFechar = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btPesquisar = New System.Windows.Forms.Button()
        Me.txtNmArquivo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.sfd = New System.Windows.Forms.SaveFileDialog()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rbTodos = New System.Windows.Forms.RadioButton()
        Me.rbBaixas = New System.Windows.Forms.RadioButton()
        Me.rbAdicoes = New System.Windows.Forms.RadioButton()
        Me.rbBensServido = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.dtpDataFinal = New IMOB2011.useDateTimePicker()
        Me.dtpDataInicial = New IMOB2011.useDateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.rbIncremental = New System.Windows.Forms.RadioButton()
        Me.rbOriginal = New System.Windows.Forms.RadioButton()
        Me.tsMenuPrincipal.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsMenuPrincipal
        '
        Me.tsMenuPrincipal.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.tsMenuPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btExportar, Me.separador1, Me.btnFechar})
        Me.tsMenuPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tsMenuPrincipal.Name = "tsMenuPrincipal"
        Me.tsMenuPrincipal.Size = New System.Drawing.Size(427, 54)
        Me.tsMenuPrincipal.TabIndex = 4
        Me.tsMenuPrincipal.Text = "ToolStrip1"
        '
        'btExportar
        '
        Me.btExportar.Image = CType(resources.GetObject("btExportar.Image"), System.Drawing.Image)
        Me.btExportar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btExportar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btExportar.Name = "btExportar"
        Me.btExportar.Size = New System.Drawing.Size(54, 51)
        Me.btExportar.Text = "&Exportar"
        Me.btExportar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'separador1
        '
        Me.separador1.Name = "separador1"
        Me.separador1.Size = New System.Drawing.Size(6, 54)
        '
        'btnFechar
        '
        Me.btnFechar.Image = CType(resources.GetObject("btnFechar.Image"), System.Drawing.Image)
        Me.btnFechar.ImageTransparentColor = System.Drawing.Color.Silver
        Me.btnFechar.Name = "btnFechar"
        Me.btnFechar.Size = New System.Drawing.Size(46, 51)
        Me.btnFechar.Text = "&Fechar"
        Me.btnFechar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btPesquisar)
        Me.GroupBox1.Controls.Add(Me.txtNmArquivo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 67)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(405, 48)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Caminho da planilha"
        '
        'btPesquisar
        '
        Me.btPesquisar.Image = CType(resources.GetObject("btPesquisar.Image"), System.Drawing.Image)
        Me.btPesquisar.Location = New System.Drawing.Point(375, 16)
        Me.btPesquisar.Name = "btPesquisar"
        Me.btPesquisar.Size = New System.Drawing.Size(24, 24)
        Me.btPesquisar.TabIndex = 2
        Me.btPesquisar.UseVisualStyleBackColor = True
        '
        'txtNmArquivo
        '
        Me.txtNmArquivo.Location = New System.Drawing.Point(72, 19)
        Me.txtNmArquivo.Name = "txtNmArquivo"
        Me.txtNmArquivo.Size = New System.Drawing.Size(298, 20)
        Me.txtNmArquivo.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Caminho:"
        '
        'sfd
        '
        Me.sfd.Filter = "Planilha do Excel|*.xls"
        Me.sfd.Title = "Salvar em"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbTodos)
        Me.GroupBox2.Controls.Add(Me.rbBaixas)
        Me.GroupBox2.Controls.Add(Me.rbAdicoes)
        Me.GroupBox2.Controls.Add(Me.rbBensServido)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 162)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(404, 40)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Seleção"
        '
        'rbTodos
        '
        Me.rbTodos.AutoSize = True
        Me.rbTodos.Location = New System.Drawing.Point(339, 15)
        Me.rbTodos.Name = "rbTodos"
        Me.rbTodos.Size = New System.Drawing.Size(55, 17)
        Me.rbTodos.TabIndex = 12
        Me.rbTodos.TabStop = True
        Me.rbTodos.Text = "Todos"
        Me.rbTodos.UseVisualStyleBackColor = True
        '
        'rbBaixas
        '
        Me.rbBaixas.AutoSize = True
        Me.rbBaixas.Location = New System.Drawing.Point(237, 15)
        Me.rbBaixas.Name = "rbBaixas"
        Me.rbBaixas.Size = New System.Drawing.Size(97, 17)
        Me.rbBaixas.TabIndex = 11
        Me.rbBaixas.TabStop = True
        Me.rbBaixas.Text = "Baixas de bens"
        Me.rbBaixas.UseVisualStyleBackColor = True
        '
        'rbAdicoes
        '
        Me.rbAdicoes.AutoSize = True
        Me.rbAdicoes.Location = New System.Drawing.Point(124, 15)
        Me.rbAdicoes.Name = "rbAdicoes"
        Me.rbAdicoes.Size = New System.Drawing.Size(104, 17)
        Me.rbAdicoes.TabIndex = 10
        Me.rbAdicoes.TabStop = True
        Me.rbAdicoes.Text = "Adições de bens"
        Me.rbAdicoes.UseVisualStyleBackColor = True
        '
        'rbBensServido
        '
        Me.rbBensServido.AutoSize = True
        Me.rbBensServido.Location = New System.Drawing.Point(14, 15)
        Me.rbBensServido.Name = "rbBensServido"
        Me.rbBensServido.Size = New System.Drawing.Size(103, 17)
        Me.rbBensServido.TabIndex = 9
        Me.rbBensServido.TabStop = True
        Me.rbBensServido.Text = "Bens em serviço"
        Me.rbBensServido.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.dtpDataFinal)
        Me.GroupBox3.Controls.Add(Me.dtpDataInicial)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Location = New System.Drawing.Point(13, 205)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(404, 50)
        Me.GroupBox3.TabIndex = 20
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Período de Imobilização"
        '
        'dtpDataFinal
        '
        Me.dtpDataFinal.Location = New System.Drawing.Point(121, 19)
        Me.dtpDataFinal.Name = "dtpDataFinal"
        Me.dtpDataFinal.Size = New System.Drawing.Size(91, 20)
        Me.dtpDataFinal.TabIndex = 24
        Me.dtpDataFinal.Value = CType(Nothing, System.Nullable(Of Date))
        '
        'dtpDataInicial
        '
        Me.dtpDataInicial.Location = New System.Drawing.Point(12, 19)
        Me.dtpDataInicial.Name = "dtpDataInicial"
        Me.dtpDataInicial.Size = New System.Drawing.Size(91, 20)
        Me.dtpDataInicial.TabIndex = 23
        Me.dtpDataInicial.Value = CType(Nothing, System.Nullable(Of Date))
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(105, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(13, 13)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "a"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rbIncremental)
        Me.GroupBox4.Controls.Add(Me.rbOriginal)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 118)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(404, 40)
        Me.GroupBox4.TabIndex = 13
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Tipo de Exportação"
        '
        'rbIncremental
        '
        Me.rbIncremental.AutoSize = True
        Me.rbIncremental.Location = New System.Drawing.Point(81, 16)
        Me.rbIncremental.Name = "rbIncremental"
        Me.rbIncremental.Size = New System.Drawing.Size(80, 17)
        Me.rbIncremental.TabIndex = 10
        Me.rbIncremental.TabStop = True
        Me.rbIncremental.Text = "Incremental"
        Me.rbIncremental.UseVisualStyleBackColor = True
        '
        'rbOriginal
        '
        Me.rbOriginal.AutoSize = True
        Me.rbOriginal.Location = New System.Drawing.Point(14, 16)
        Me.rbOriginal.Name = "rbOriginal"
        Me.rbOriginal.Size = New System.Drawing.Size(60, 17)
        Me.rbOriginal.TabIndex = 9
        Me.rbOriginal.TabStop = True
        Me.rbOriginal.Text = "Original"
        Me.rbOriginal.UseVisualStyleBackColor = True
        '
        'frmExportacaoExcelImob
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(427, 266)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.tsMenuPrincipal)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmExportacaoExcelImob"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Exportação Cadastro Imob para Excel"
        Me.tsMenuPrincipal.ResumeLayout(False)
        Me.tsMenuPrincipal.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsMenuPrincipal As System.Windows.Forms.ToolStrip
    Friend WithEvents separador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btPesquisar As System.Windows.Forms.Button
    Friend WithEvents txtNmArquivo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents sfd As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btExportar As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbBaixas As System.Windows.Forms.RadioButton
    Friend WithEvents rbAdicoes As System.Windows.Forms.RadioButton
    Friend WithEvents rbBensServido As System.Windows.Forms.RadioButton
    Friend WithEvents rbTodos As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents dtpDataFinal As IMOB2011.useDateTimePicker
    Friend WithEvents dtpDataInicial As IMOB2011.useDateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rbIncremental As System.Windows.Forms.RadioButton
    Friend WithEvents rbOriginal As System.Windows.Forms.RadioButton
End Class
