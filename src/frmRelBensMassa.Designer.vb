<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmRelBensMassa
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
    'Não o modifique com o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRelBensMassa))
        Me.gbOpcoesImpressao = New System.Windows.Forms.GroupBox()
        Me.txtId_a6 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtId_a5 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtId_a4 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtId_a3 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtId_a2 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtId_tipo_bem = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtId_tipo_uc = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtId_tipo_instalacao = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dtpMesAno = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkIndice = New System.Windows.Forms.CheckBox()
        Me.txtUG = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rdbAnalitico = New System.Windows.Forms.RadioButton()
        Me.rdbSintetico = New System.Windows.Forms.RadioButton()
        Me.txtUar = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtOdi = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtConta = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tsMenuPrincipal = New System.Windows.Forms.ToolStrip()
        Me.btImprimir = New System.Windows.Forms.ToolStripButton()
        Me.separador1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.dtpDataFinal = New IMOB2011.useDateTimePicker()
        Me.dtpDataInicial = New IMOB2011.useDateTimePicker()
        Me.gbOpcoesImpressao.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.tsMenuPrincipal.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbOpcoesImpressao
        '
        Me.gbOpcoesImpressao.Controls.Add(Me.txtId_a6)
        Me.gbOpcoesImpressao.Controls.Add(Me.Label15)
        Me.gbOpcoesImpressao.Controls.Add(Me.txtId_a5)
        Me.gbOpcoesImpressao.Controls.Add(Me.Label14)
        Me.gbOpcoesImpressao.Controls.Add(Me.txtId_a4)
        Me.gbOpcoesImpressao.Controls.Add(Me.Label13)
        Me.gbOpcoesImpressao.Controls.Add(Me.txtId_a3)
        Me.gbOpcoesImpressao.Controls.Add(Me.Label12)
        Me.gbOpcoesImpressao.Controls.Add(Me.txtId_a2)
        Me.gbOpcoesImpressao.Controls.Add(Me.Label11)
        Me.gbOpcoesImpressao.Controls.Add(Me.txtId_tipo_bem)
        Me.gbOpcoesImpressao.Controls.Add(Me.Label10)
        Me.gbOpcoesImpressao.Controls.Add(Me.txtId_tipo_uc)
        Me.gbOpcoesImpressao.Controls.Add(Me.Label9)
        Me.gbOpcoesImpressao.Controls.Add(Me.txtId_tipo_instalacao)
        Me.gbOpcoesImpressao.Controls.Add(Me.Label1)
        Me.gbOpcoesImpressao.Controls.Add(Me.GroupBox1)
        Me.gbOpcoesImpressao.Controls.Add(Me.GroupBox4)
        Me.gbOpcoesImpressao.Controls.Add(Me.GroupBox3)
        Me.gbOpcoesImpressao.Controls.Add(Me.txtUG)
        Me.gbOpcoesImpressao.Controls.Add(Me.Label5)
        Me.gbOpcoesImpressao.Controls.Add(Me.GroupBox2)
        Me.gbOpcoesImpressao.Controls.Add(Me.txtUar)
        Me.gbOpcoesImpressao.Controls.Add(Me.Label6)
        Me.gbOpcoesImpressao.Controls.Add(Me.txtOdi)
        Me.gbOpcoesImpressao.Controls.Add(Me.Label3)
        Me.gbOpcoesImpressao.Controls.Add(Me.txtConta)
        Me.gbOpcoesImpressao.Controls.Add(Me.Label2)
        Me.gbOpcoesImpressao.Location = New System.Drawing.Point(14, 59)
        Me.gbOpcoesImpressao.Margin = New System.Windows.Forms.Padding(5)
        Me.gbOpcoesImpressao.Name = "gbOpcoesImpressao"
        Me.gbOpcoesImpressao.Size = New System.Drawing.Size(375, 306)
        Me.gbOpcoesImpressao.TabIndex = 22
        Me.gbOpcoesImpressao.TabStop = False
        Me.gbOpcoesImpressao.Text = "Opções de Impressão"
        '
        'txtId_a6
        '
        Me.txtId_a6.Location = New System.Drawing.Point(321, 31)
        Me.txtId_a6.MaxLength = 2
        Me.txtId_a6.Name = "txtId_a6"
        Me.txtId_a6.Size = New System.Drawing.Size(28, 20)
        Me.txtId_a6.TabIndex = 7
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(320, 17)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(23, 13)
        Me.Label15.TabIndex = 44
        Me.Label15.Text = "A6:"
        '
        'txtId_a5
        '
        Me.txtId_a5.Location = New System.Drawing.Point(287, 31)
        Me.txtId_a5.MaxLength = 2
        Me.txtId_a5.Name = "txtId_a5"
        Me.txtId_a5.Size = New System.Drawing.Size(28, 20)
        Me.txtId_a5.TabIndex = 6
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(287, 17)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(23, 13)
        Me.Label14.TabIndex = 42
        Me.Label14.Text = "A5:"
        '
        'txtId_a4
        '
        Me.txtId_a4.Location = New System.Drawing.Point(253, 31)
        Me.txtId_a4.MaxLength = 2
        Me.txtId_a4.Name = "txtId_a4"
        Me.txtId_a4.Size = New System.Drawing.Size(28, 20)
        Me.txtId_a4.TabIndex = 5
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(253, 17)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(23, 13)
        Me.Label13.TabIndex = 40
        Me.Label13.Text = "A4:"
        '
        'txtId_a3
        '
        Me.txtId_a3.Location = New System.Drawing.Point(218, 31)
        Me.txtId_a3.MaxLength = 2
        Me.txtId_a3.Name = "txtId_a3"
        Me.txtId_a3.Size = New System.Drawing.Size(28, 20)
        Me.txtId_a3.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(218, 17)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(23, 13)
        Me.Label12.TabIndex = 38
        Me.Label12.Text = "A3:"
        '
        'txtId_a2
        '
        Me.txtId_a2.Location = New System.Drawing.Point(184, 31)
        Me.txtId_a2.MaxLength = 2
        Me.txtId_a2.Name = "txtId_a2"
        Me.txtId_a2.Size = New System.Drawing.Size(28, 20)
        Me.txtId_a2.TabIndex = 3
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(184, 17)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(23, 13)
        Me.Label11.TabIndex = 36
        Me.Label11.Text = "A2:"
        '
        'txtId_tipo_bem
        '
        Me.txtId_tipo_bem.Location = New System.Drawing.Point(128, 31)
        Me.txtId_tipo_bem.MaxLength = 2
        Me.txtId_tipo_bem.Name = "txtId_tipo_bem"
        Me.txtId_tipo_bem.Size = New System.Drawing.Size(50, 20)
        Me.txtId_tipo_bem.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(126, 17)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 13)
        Me.Label10.TabIndex = 34
        Me.Label10.Text = "Bem:"
        '
        'txtId_tipo_uc
        '
        Me.txtId_tipo_uc.Location = New System.Drawing.Point(70, 31)
        Me.txtId_tipo_uc.MaxLength = 3
        Me.txtId_tipo_uc.Name = "txtId_tipo_uc"
        Me.txtId_tipo_uc.Size = New System.Drawing.Size(52, 20)
        Me.txtId_tipo_uc.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(70, 17)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 13)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "TUC:"
        '
        'txtId_tipo_instalacao
        '
        Me.txtId_tipo_instalacao.Location = New System.Drawing.Point(14, 31)
        Me.txtId_tipo_instalacao.MaxLength = 2
        Me.txtId_tipo_instalacao.Name = "txtId_tipo_instalacao"
        Me.txtId_tipo_instalacao.Size = New System.Drawing.Size(50, 20)
        Me.txtId_tipo_instalacao.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(20, 13)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "TI:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dtpMesAno)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 153)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(345, 50)
        Me.GroupBox1.TabIndex = 29
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Mês/Ano de Referência"
        '
        'dtpMesAno
        '
        Me.dtpMesAno.CustomFormat = "MM/yyyy"
        Me.dtpMesAno.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpMesAno.Location = New System.Drawing.Point(12, 19)
        Me.dtpMesAno.Name = "dtpMesAno"
        Me.dtpMesAno.ShowUpDown = True
        Me.dtpMesAno.Size = New System.Drawing.Size(68, 20)
        Me.dtpMesAno.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.dtpDataFinal)
        Me.GroupBox4.Controls.Add(Me.dtpDataInicial)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Location = New System.Drawing.Point(14, 101)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(345, 50)
        Me.GroupBox4.TabIndex = 28
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Período de Imobilização"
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
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkIndice)
        Me.GroupBox3.Location = New System.Drawing.Point(14, 252)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(345, 41)
        Me.GroupBox3.TabIndex = 27
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Seleção"
        '
        'chkIndice
        '
        Me.chkIndice.AutoSize = True
        Me.chkIndice.Location = New System.Drawing.Point(9, 20)
        Me.chkIndice.Name = "chkIndice"
        Me.chkIndice.Size = New System.Drawing.Size(149, 17)
        Me.chkIndice.TabIndex = 0
        Me.chkIndice.Text = "Imprimir índice do relatório"
        Me.chkIndice.UseVisualStyleBackColor = True
        '
        'txtUG
        '
        Me.txtUG.Location = New System.Drawing.Point(200, 74)
        Me.txtUG.Name = "txtUG"
        Me.txtUG.Size = New System.Drawing.Size(50, 20)
        Me.txtUG.TabIndex = 10
        Me.txtUG.Text = "00"
        Me.txtUG.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(200, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(79, 13)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Unid Geradora:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rdbAnalitico)
        Me.GroupBox2.Controls.Add(Me.rdbSintetico)
        Me.GroupBox2.Location = New System.Drawing.Point(14, 207)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(345, 39)
        Me.GroupBox2.TabIndex = 22
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Tipo Relatório"
        '
        'rdbAnalitico
        '
        Me.rdbAnalitico.AutoSize = True
        Me.rdbAnalitico.Location = New System.Drawing.Point(82, 15)
        Me.rdbAnalitico.Name = "rdbAnalitico"
        Me.rdbAnalitico.Size = New System.Drawing.Size(67, 17)
        Me.rdbAnalitico.TabIndex = 1
        Me.rdbAnalitico.TabStop = True
        Me.rdbAnalitico.Text = "Analítico"
        Me.rdbAnalitico.UseVisualStyleBackColor = True
        '
        'rdbSintetico
        '
        Me.rdbSintetico.AutoSize = True
        Me.rdbSintetico.Location = New System.Drawing.Point(10, 16)
        Me.rdbSintetico.Name = "rdbSintetico"
        Me.rdbSintetico.Size = New System.Drawing.Size(66, 17)
        Me.rdbSintetico.TabIndex = 0
        Me.rdbSintetico.TabStop = True
        Me.rdbSintetico.Text = "Sintético"
        Me.rdbSintetico.UseVisualStyleBackColor = True
        '
        'txtUar
        '
        Me.txtUar.Location = New System.Drawing.Point(14, 74)
        Me.txtUar.Name = "txtUar"
        Me.txtUar.Size = New System.Drawing.Size(27, 20)
        Me.txtUar.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(14, 57)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "UAR:"
        '
        'txtOdi
        '
        Me.txtOdi.Location = New System.Drawing.Point(47, 74)
        Me.txtOdi.Name = "txtOdi"
        Me.txtOdi.Size = New System.Drawing.Size(48, 20)
        Me.txtOdi.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(47, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "ODI:"
        '
        'txtConta
        '
        Me.txtConta.Location = New System.Drawing.Point(100, 74)
        Me.txtConta.Name = "txtConta"
        Me.txtConta.Size = New System.Drawing.Size(95, 20)
        Me.txtConta.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(100, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Conta:"
        '
        'tsMenuPrincipal
        '
        Me.tsMenuPrincipal.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.tsMenuPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btImprimir, Me.separador1, Me.btFechar})
        Me.tsMenuPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tsMenuPrincipal.Name = "tsMenuPrincipal"
        Me.tsMenuPrincipal.Size = New System.Drawing.Size(401, 54)
        Me.tsMenuPrincipal.TabIndex = 21
        Me.tsMenuPrincipal.Text = "ToolStrip1"
        '
        'btImprimir
        '
        Me.btImprimir.Image = CType(resources.GetObject("btImprimir.Image"), System.Drawing.Image)
        Me.btImprimir.ImageTransparentColor = System.Drawing.Color.Silver
        Me.btImprimir.Name = "btImprimir"
        Me.btImprimir.Size = New System.Drawing.Size(57, 51)
        Me.btImprimir.Text = "&Imprimir"
        Me.btImprimir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'separador1
        '
        Me.separador1.Name = "separador1"
        Me.separador1.Size = New System.Drawing.Size(6, 54)
        '
        'btFechar
        '
        Me.btFechar.Image = CType(resources.GetObject("btFechar.Image"), System.Drawing.Image)
        Me.btFechar.ImageTransparentColor = System.Drawing.Color.Silver
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(46, 51)
        Me.btFechar.Text = "&Fechar"
        Me.btFechar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'dtpDataFinal
        '
        Me.dtpDataFinal.Location = New System.Drawing.Point(121, 19)
        Me.dtpDataFinal.Name = "dtpDataFinal"
        Me.dtpDataFinal.Size = New System.Drawing.Size(91, 20)
        Me.dtpDataFinal.TabIndex = 1
        Me.dtpDataFinal.Value = Nothing
        '
        'dtpDataInicial
        '
        Me.dtpDataInicial.Location = New System.Drawing.Point(12, 19)
        Me.dtpDataInicial.Name = "dtpDataInicial"
        Me.dtpDataInicial.Size = New System.Drawing.Size(91, 20)
        Me.dtpDataInicial.TabIndex = 0
        Me.dtpDataInicial.Value = Nothing
        '
        'frmRelBensMassa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(401, 378)
        Me.Controls.Add(Me.gbOpcoesImpressao)
        Me.Controls.Add(Me.tsMenuPrincipal)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRelBensMassa"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Relatório Bens de Massa"
        Me.gbOpcoesImpressao.ResumeLayout(False)
        Me.gbOpcoesImpressao.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.tsMenuPrincipal.ResumeLayout(False)
        Me.tsMenuPrincipal.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbOpcoesImpressao As System.Windows.Forms.GroupBox
    Friend WithEvents txtUar As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtOdi As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtConta As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tsMenuPrincipal As System.Windows.Forms.ToolStrip
    Friend WithEvents btImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents separador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbAnalitico As System.Windows.Forms.RadioButton
    Friend WithEvents rdbSintetico As System.Windows.Forms.RadioButton
    Friend WithEvents txtUG As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkIndice As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dtpMesAno As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents dtpDataFinal As IMOB2011.useDateTimePicker
    Friend WithEvents dtpDataInicial As IMOB2011.useDateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtId_a6 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtId_a5 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtId_a4 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtId_a3 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtId_a2 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtId_tipo_bem As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtId_tipo_uc As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtId_tipo_instalacao As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
