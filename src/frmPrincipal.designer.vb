<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrincipal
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipal))
        Me.MenuPrincipal = New System.Windows.Forms.MenuStrip
        Me.MenuRelatorios = New System.Windows.Forms.ToolStripMenuItem
        Me.GerenciaisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.menuProjDepre = New System.Windows.Forms.ToolStripMenuItem
        Me.ucTotDepre = New System.Windows.Forms.ToolStripMenuItem
        Me.menuBensIndividuais = New System.Windows.Forms.ToolStripMenuItem
        Me.bensMassaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mutAisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.relAuditoriaInterna = New System.Windows.Forms.ToolStripMenuItem
        Me.mnMovBensMassa = New System.Windows.Forms.ToolStripMenuItem
        Me.relICPC = New System.Windows.Forms.ToolStripMenuItem
        Me.MensaisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.compDepreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.saldContaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.deprePisPasepToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EquipamentoGeralIndividualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.equipGeralToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.equipGerLotRespToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RelatóriosAuxiliaresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.totalContaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.totContaOdiMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TotalPorContaEODIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CadastraisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.relTipUcMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuUcUarMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRelOdiMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AdiçõesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnBensIndividuais = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAdBensMassaMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAdicoesConta = New System.Windows.Forms.ToolStripMenuItem
        Me.BaixasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnRelBaixas = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBaixaBensMassa = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuResumoBaixaConta = New System.Windows.Forms.ToolStripMenuItem
        Me.TransferênciasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.transfBensMassa = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportaçõesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CadastroDoImobParaExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FerramentasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TrocarEmpresaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ManutençõesNSSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ManutençãoDoBancoDeDadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CópiaDeSegurançaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RestaurarCópiaDeSegurançaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ConexãoDoBancoDeDadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.labelHost = New System.Windows.Forms.ToolStripStatusLabel
        Me.labelHostname = New System.Windows.Forms.ToolStripStatusLabel
        Me.labelSeparador1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.labelUsuario = New System.Windows.Forms.ToolStripStatusLabel
        Me.labelUsername = New System.Windows.Forms.ToolStripStatusLabel
        Me.labelSeparador2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.labelEmpresa = New System.Windows.Forms.ToolStripStatusLabel
        Me.labelNomeEmpresa = New System.Windows.Forms.ToolStripStatusLabel
        Me.labelSeparador3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblMesAnoAberto = New System.Windows.Forms.ToolStripStatusLabel
        Me.labelSeparador5 = New System.Windows.Forms.ToolStripStatusLabel
        Me.labelVersao = New System.Windows.Forms.ToolStripStatusLabel
        Me.labelNumeroVersao = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.btBensIndividuais = New System.Windows.Forms.ToolStripButton
        Me.btBensMassa = New System.Windows.Forms.ToolStripButton
        Me.btRelAuditoriaInterna = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuPrincipal.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuPrincipal
        '
        Me.MenuPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuRelatorios, Me.ExportaçõesToolStripMenuItem, Me.FerramentasToolStripMenuItem})
        Me.MenuPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.MenuPrincipal.Name = "MenuPrincipal"
        Me.MenuPrincipal.Size = New System.Drawing.Size(784, 24)
        Me.MenuPrincipal.TabIndex = 1
        Me.MenuPrincipal.Text = "Cadastros"
        '
        'MenuRelatorios
        '
        Me.MenuRelatorios.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GerenciaisToolStripMenuItem, Me.MensaisToolStripMenuItem, Me.EquipamentoGeralIndividualToolStripMenuItem, Me.RelatóriosAuxiliaresToolStripMenuItem, Me.CadastraisToolStripMenuItem, Me.AdiçõesToolStripMenuItem, Me.BaixasToolStripMenuItem, Me.TransferênciasToolStripMenuItem})
        Me.MenuRelatorios.Name = "MenuRelatorios"
        Me.MenuRelatorios.Size = New System.Drawing.Size(71, 20)
        Me.MenuRelatorios.Text = "&Relatórios"
        '
        'GerenciaisToolStripMenuItem
        '
        Me.GerenciaisToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuProjDepre, Me.ucTotDepre, Me.menuBensIndividuais, Me.bensMassaToolStripMenuItem, Me.mutAisToolStripMenuItem, Me.relAuditoriaInterna, Me.mnMovBensMassa, Me.relICPC})
        Me.GerenciaisToolStripMenuItem.Name = "GerenciaisToolStripMenuItem"
        Me.GerenciaisToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.GerenciaisToolStripMenuItem.Text = "Gerenciais..."
        '
        'menuProjDepre
        '
        Me.menuProjDepre.Name = "menuProjDepre"
        Me.menuProjDepre.Size = New System.Drawing.Size(319, 22)
        Me.menuProjDepre.Text = "Projeção de Depreciação..."
        '
        'ucTotDepre
        '
        Me.ucTotDepre.Name = "ucTotDepre"
        Me.ucTotDepre.Size = New System.Drawing.Size(319, 22)
        Me.ucTotDepre.Text = "UCs 100% depreciadas no Mês..."
        '
        'menuBensIndividuais
        '
        Me.menuBensIndividuais.Name = "menuBensIndividuais"
        Me.menuBensIndividuais.Size = New System.Drawing.Size(319, 22)
        Me.menuBensIndividuais.Text = "Bens Individuais (Padrão ANEEL)..."
        '
        'bensMassaToolStripMenuItem
        '
        Me.bensMassaToolStripMenuItem.Name = "bensMassaToolStripMenuItem"
        Me.bensMassaToolStripMenuItem.Size = New System.Drawing.Size(319, 22)
        Me.bensMassaToolStripMenuItem.Text = "Bens Massa (Padrão ANEEL)..."
        '
        'mutAisToolStripMenuItem
        '
        Me.mutAisToolStripMenuItem.Name = "mutAisToolStripMenuItem"
        Me.mutAisToolStripMenuItem.Size = New System.Drawing.Size(319, 22)
        Me.mutAisToolStripMenuItem.Text = "Mutação do AIS..."
        '
        'relAuditoriaInterna
        '
        Me.relAuditoriaInterna.Name = "relAuditoriaInterna"
        Me.relAuditoriaInterna.Size = New System.Drawing.Size(319, 22)
        Me.relAuditoriaInterna.Text = "Auditoria Interna..."
        '
        'mnMovBensMassa
        '
        Me.mnMovBensMassa.Name = "mnMovBensMassa"
        Me.mnMovBensMassa.Size = New System.Drawing.Size(319, 22)
        Me.mnMovBensMassa.Text = "Movimentação Bens de Massa"
        '
        'relICPC
        '
        Me.relICPC.Name = "relICPC"
        Me.relICPC.Size = New System.Drawing.Size(319, 22)
        Me.relICPC.Text = "Cálculo Ativo Financeiro Residual - ICPC - 01..."
        '
        'MensaisToolStripMenuItem
        '
        Me.MensaisToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.compDepreToolStripMenuItem, Me.saldContaToolStripMenuItem, Me.deprePisPasepToolStripMenuItem})
        Me.MensaisToolStripMenuItem.Name = "MensaisToolStripMenuItem"
        Me.MensaisToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.MensaisToolStripMenuItem.Text = "Mensais..."
        '
        'compDepreToolStripMenuItem
        '
        Me.compDepreToolStripMenuItem.Name = "compDepreToolStripMenuItem"
        Me.compDepreToolStripMenuItem.Size = New System.Drawing.Size(240, 22)
        Me.compDepreToolStripMenuItem.Text = "Comprovante de Depreciação..."
        '
        'saldContaToolStripMenuItem
        '
        Me.saldContaToolStripMenuItem.Name = "saldContaToolStripMenuItem"
        Me.saldContaToolStripMenuItem.Size = New System.Drawing.Size(240, 22)
        Me.saldContaToolStripMenuItem.Text = "Saldo das Contas (Razão)..."
        '
        'deprePisPasepToolStripMenuItem
        '
        Me.deprePisPasepToolStripMenuItem.Name = "deprePisPasepToolStripMenuItem"
        Me.deprePisPasepToolStripMenuItem.Size = New System.Drawing.Size(240, 22)
        Me.deprePisPasepToolStripMenuItem.Text = "Depreciação PIS/PASEP..."
        '
        'EquipamentoGeralIndividualToolStripMenuItem
        '
        Me.EquipamentoGeralIndividualToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.equipGeralToolStripMenuItem, Me.equipGerLotRespToolStripMenuItem})
        Me.EquipamentoGeralIndividualToolStripMenuItem.Name = "EquipamentoGeralIndividualToolStripMenuItem"
        Me.EquipamentoGeralIndividualToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.EquipamentoGeralIndividualToolStripMenuItem.Text = "Equipamento Geral Individual..."
        '
        'equipGeralToolStripMenuItem
        '
        Me.equipGeralToolStripMenuItem.Name = "equipGeralToolStripMenuItem"
        Me.equipGeralToolStripMenuItem.Size = New System.Drawing.Size(307, 22)
        Me.equipGeralToolStripMenuItem.Text = "Equipamento Geral Sintético..."
        '
        'equipGerLotRespToolStripMenuItem
        '
        Me.equipGerLotRespToolStripMenuItem.Name = "equipGerLotRespToolStripMenuItem"
        Me.equipGerLotRespToolStripMenuItem.Size = New System.Drawing.Size(307, 22)
        Me.equipGerLotRespToolStripMenuItem.Text = "Equipamento Geral (Lotação/Responsável)..."
        '
        'RelatóriosAuxiliaresToolStripMenuItem
        '
        Me.RelatóriosAuxiliaresToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.totalContaToolStripMenuItem, Me.totContaOdiMenuItem, Me.TotalPorContaEODIToolStripMenuItem})
        Me.RelatóriosAuxiliaresToolStripMenuItem.Name = "RelatóriosAuxiliaresToolStripMenuItem"
        Me.RelatóriosAuxiliaresToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.RelatóriosAuxiliaresToolStripMenuItem.Text = "Relatórios Auxiliares..."
        '
        'totalContaToolStripMenuItem
        '
        Me.totalContaToolStripMenuItem.Name = "totalContaToolStripMenuItem"
        Me.totalContaToolStripMenuItem.Size = New System.Drawing.Size(283, 22)
        Me.totalContaToolStripMenuItem.Text = "Totais por Conta (Mês/Ano)..."
        '
        'totContaOdiMenuItem
        '
        Me.totContaOdiMenuItem.Name = "totContaOdiMenuItem"
        Me.totContaOdiMenuItem.Size = New System.Drawing.Size(283, 22)
        Me.totContaOdiMenuItem.Text = "Totais por Conta  (Odi ou Tipo de UC)..."
        '
        'TotalPorContaEODIToolStripMenuItem
        '
        Me.TotalPorContaEODIToolStripMenuItem.Name = "TotalPorContaEODIToolStripMenuItem"
        Me.TotalPorContaEODIToolStripMenuItem.Size = New System.Drawing.Size(283, 22)
        Me.TotalPorContaEODIToolStripMenuItem.Text = "Total por Conta e ODI..."
        '
        'CadastraisToolStripMenuItem
        '
        Me.CadastraisToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.relTipUcMenuItem, Me.mnuUcUarMenuItem, Me.mnuRelOdiMenuItem})
        Me.CadastraisToolStripMenuItem.Name = "CadastraisToolStripMenuItem"
        Me.CadastraisToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.CadastraisToolStripMenuItem.Text = "Cadastrais..."
        '
        'relTipUcMenuItem
        '
        Me.relTipUcMenuItem.Name = "relTipUcMenuItem"
        Me.relTipUcMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.relTipUcMenuItem.Text = "Tipo de UC..."
        '
        'mnuUcUarMenuItem
        '
        Me.mnuUcUarMenuItem.Name = "mnuUcUarMenuItem"
        Me.mnuUcUarMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.mnuUcUarMenuItem.Text = "Tipo de UC / UC / UAR..."
        '
        'mnuRelOdiMenuItem
        '
        Me.mnuRelOdiMenuItem.Name = "mnuRelOdiMenuItem"
        Me.mnuRelOdiMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.mnuRelOdiMenuItem.Text = "ODIs..."
        '
        'AdiçõesToolStripMenuItem
        '
        Me.AdiçõesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnBensIndividuais, Me.mnuAdBensMassaMenuItem, Me.mnuAdicoesConta})
        Me.AdiçõesToolStripMenuItem.Name = "AdiçõesToolStripMenuItem"
        Me.AdiçõesToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.AdiçõesToolStripMenuItem.Text = "Adições..."
        '
        'mnBensIndividuais
        '
        Me.mnBensIndividuais.Name = "mnBensIndividuais"
        Me.mnBensIndividuais.Size = New System.Drawing.Size(227, 22)
        Me.mnBensIndividuais.Text = "Bens Individuais"
        '
        'mnuAdBensMassaMenuItem
        '
        Me.mnuAdBensMassaMenuItem.Name = "mnuAdBensMassaMenuItem"
        Me.mnuAdBensMassaMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.mnuAdBensMassaMenuItem.Text = "Bens de Massa..."
        '
        'mnuAdicoesConta
        '
        Me.mnuAdicoesConta.Name = "mnuAdicoesConta"
        Me.mnuAdicoesConta.Size = New System.Drawing.Size(227, 22)
        Me.mnuAdicoesConta.Text = "Total de Adições por Conta..."
        '
        'BaixasToolStripMenuItem
        '
        Me.BaixasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnRelBaixas, Me.mnuBaixaBensMassa, Me.mnuResumoBaixaConta})
        Me.BaixasToolStripMenuItem.Name = "BaixasToolStripMenuItem"
        Me.BaixasToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.BaixasToolStripMenuItem.Text = "Baixas..."
        '
        'mnRelBaixas
        '
        Me.mnRelBaixas.Name = "mnRelBaixas"
        Me.mnRelBaixas.Size = New System.Drawing.Size(168, 22)
        Me.mnRelBaixas.Text = "Bens Individuais..."
        '
        'mnuBaixaBensMassa
        '
        Me.mnuBaixaBensMassa.Name = "mnuBaixaBensMassa"
        Me.mnuBaixaBensMassa.Size = New System.Drawing.Size(168, 22)
        Me.mnuBaixaBensMassa.Text = "Bens de Massa..."
        '
        'mnuResumoBaixaConta
        '
        Me.mnuResumoBaixaConta.Name = "mnuResumoBaixaConta"
        Me.mnuResumoBaixaConta.Size = New System.Drawing.Size(168, 22)
        Me.mnuResumoBaixaConta.Text = "Resumo Baixas..."
        '
        'TransferênciasToolStripMenuItem
        '
        Me.TransferênciasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.transfBensMassa})
        Me.TransferênciasToolStripMenuItem.Name = "TransferênciasToolStripMenuItem"
        Me.TransferênciasToolStripMenuItem.Size = New System.Drawing.Size(239, 22)
        Me.TransferênciasToolStripMenuItem.Text = "Transferências..."
        '
        'transfBensMassa
        '
        Me.transfBensMassa.Name = "transfBensMassa"
        Me.transfBensMassa.Size = New System.Drawing.Size(144, 22)
        Me.transfBensMassa.Text = "Bens Massa..."
        '
        'ExportaçõesToolStripMenuItem
        '
        Me.ExportaçõesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CadastroDoImobParaExcelToolStripMenuItem})
        Me.ExportaçõesToolStripMenuItem.Name = "ExportaçõesToolStripMenuItem"
        Me.ExportaçõesToolStripMenuItem.Size = New System.Drawing.Size(153, 20)
        Me.ExportaçõesToolStripMenuItem.Text = "&Exportações/Importações"
        '
        'CadastroDoImobParaExcelToolStripMenuItem
        '
        Me.CadastroDoImobParaExcelToolStripMenuItem.Image = CType(resources.GetObject("CadastroDoImobParaExcelToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CadastroDoImobParaExcelToolStripMenuItem.Name = "CadastroDoImobParaExcelToolStripMenuItem"
        Me.CadastroDoImobParaExcelToolStripMenuItem.Size = New System.Drawing.Size(390, 22)
        Me.CadastroDoImobParaExcelToolStripMenuItem.Text = "Exportação do Imobilizado para Excel (Original/Incremental)"
        '
        'FerramentasToolStripMenuItem
        '
        Me.FerramentasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TrocarEmpresaToolStripMenuItem, Me.ManutençõesNSSToolStripMenuItem, Me.ToolStripSeparator4, Me.ManutençãoDoBancoDeDadosToolStripMenuItem})
        Me.FerramentasToolStripMenuItem.Name = "FerramentasToolStripMenuItem"
        Me.FerramentasToolStripMenuItem.Size = New System.Drawing.Size(84, 20)
        Me.FerramentasToolStripMenuItem.Text = "F&erramentas"
        '
        'TrocarEmpresaToolStripMenuItem
        '
        Me.TrocarEmpresaToolStripMenuItem.Image = CType(resources.GetObject("TrocarEmpresaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TrocarEmpresaToolStripMenuItem.Name = "TrocarEmpresaToolStripMenuItem"
        Me.TrocarEmpresaToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.TrocarEmpresaToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.TrocarEmpresaToolStripMenuItem.Text = "Trocar Empresa..."
        '
        'ManutençõesNSSToolStripMenuItem
        '
        Me.ManutençõesNSSToolStripMenuItem.Image = CType(resources.GetObject("ManutençõesNSSToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ManutençõesNSSToolStripMenuItem.Name = "ManutençõesNSSToolStripMenuItem"
        Me.ManutençõesNSSToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.ManutençõesNSSToolStripMenuItem.Text = "&Manutenções NSS..."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(187, 6)
        '
        'ManutençãoDoBancoDeDadosToolStripMenuItem
        '
        Me.ManutençãoDoBancoDeDadosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CópiaDeSegurançaToolStripMenuItem, Me.RestaurarCópiaDeSegurançaToolStripMenuItem, Me.ConexãoDoBancoDeDadosToolStripMenuItem})
        Me.ManutençãoDoBancoDeDadosToolStripMenuItem.Image = CType(resources.GetObject("ManutençãoDoBancoDeDadosToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ManutençãoDoBancoDeDadosToolStripMenuItem.Name = "ManutençãoDoBancoDeDadosToolStripMenuItem"
        Me.ManutençãoDoBancoDeDadosToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.ManutençãoDoBancoDeDadosToolStripMenuItem.Text = "&Banco de Dados..."
        '
        'CópiaDeSegurançaToolStripMenuItem
        '
        Me.CópiaDeSegurançaToolStripMenuItem.Image = CType(resources.GetObject("CópiaDeSegurançaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CópiaDeSegurançaToolStripMenuItem.Name = "CópiaDeSegurançaToolStripMenuItem"
        Me.CópiaDeSegurançaToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.CópiaDeSegurançaToolStripMenuItem.Text = "C&riar Backup..."
        '
        'RestaurarCópiaDeSegurançaToolStripMenuItem
        '
        Me.RestaurarCópiaDeSegurançaToolStripMenuItem.Image = CType(resources.GetObject("RestaurarCópiaDeSegurançaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RestaurarCópiaDeSegurançaToolStripMenuItem.Name = "RestaurarCópiaDeSegurançaToolStripMenuItem"
        Me.RestaurarCópiaDeSegurançaToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.RestaurarCópiaDeSegurançaToolStripMenuItem.Text = "&Restaurar Backup..."
        '
        'ConexãoDoBancoDeDadosToolStripMenuItem
        '
        Me.ConexãoDoBancoDeDadosToolStripMenuItem.Image = CType(resources.GetObject("ConexãoDoBancoDeDadosToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ConexãoDoBancoDeDadosToolStripMenuItem.Name = "ConexãoDoBancoDeDadosToolStripMenuItem"
        Me.ConexãoDoBancoDeDadosToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.ConexãoDoBancoDeDadosToolStripMenuItem.Text = "Co&nexão do banco de dados..."
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.StatusStrip1, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 24)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(784, 538)
        Me.TableLayoutPanel2.TabIndex = 7
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 320.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 368.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox1, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox3, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox2, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 240.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(784, 516)
        Me.TableLayoutPanel1.TabIndex = 3
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(426, 391)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(348, 115)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'PictureBox3
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.PictureBox3, 3)
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.TableLayoutPanel1.SetRowSpan(Me.PictureBox3, 2)
        Me.PictureBox3.Size = New System.Drawing.Size(784, 276)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox3.TabIndex = 6
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox2.Location = New System.Drawing.Point(0, 276)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(320, 240)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 2
        Me.PictureBox2.TabStop = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.labelHost, Me.labelHostname, Me.labelSeparador1, Me.labelUsuario, Me.labelUsername, Me.labelSeparador2, Me.labelEmpresa, Me.labelNomeEmpresa, Me.labelSeparador3, Me.ToolStripStatusLabel1, Me.lblMesAnoAberto, Me.labelSeparador5, Me.labelVersao, Me.labelNumeroVersao})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 516)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(784, 22)
        Me.StatusStrip1.TabIndex = 5
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'labelHost
        '
        Me.labelHost.Name = "labelHost"
        Me.labelHost.Size = New System.Drawing.Size(94, 17)
        Me.labelHost.Text = "Servidor MySQL:"
        '
        'labelHostname
        '
        Me.labelHostname.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.labelHostname.Name = "labelHostname"
        Me.labelHostname.Size = New System.Drawing.Size(12, 17)
        Me.labelHostname.Text = "-"
        '
        'labelSeparador1
        '
        Me.labelSeparador1.Name = "labelSeparador1"
        Me.labelSeparador1.Size = New System.Drawing.Size(22, 17)
        Me.labelSeparador1.Text = "     "
        '
        'labelUsuario
        '
        Me.labelUsuario.Name = "labelUsuario"
        Me.labelUsuario.Size = New System.Drawing.Size(50, 17)
        Me.labelUsuario.Text = "Usuário:"
        '
        'labelUsername
        '
        Me.labelUsername.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.labelUsername.Name = "labelUsername"
        Me.labelUsername.Size = New System.Drawing.Size(12, 17)
        Me.labelUsername.Text = "-"
        '
        'labelSeparador2
        '
        Me.labelSeparador2.Name = "labelSeparador2"
        Me.labelSeparador2.Size = New System.Drawing.Size(22, 17)
        Me.labelSeparador2.Text = "     "
        '
        'labelEmpresa
        '
        Me.labelEmpresa.Name = "labelEmpresa"
        Me.labelEmpresa.Size = New System.Drawing.Size(55, 17)
        Me.labelEmpresa.Text = "Empresa:"
        '
        'labelNomeEmpresa
        '
        Me.labelNomeEmpresa.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.labelNomeEmpresa.Name = "labelNomeEmpresa"
        Me.labelNomeEmpresa.Size = New System.Drawing.Size(12, 17)
        Me.labelNomeEmpresa.Text = "-"
        '
        'labelSeparador3
        '
        Me.labelSeparador3.Name = "labelSeparador3"
        Me.labelSeparador3.Size = New System.Drawing.Size(22, 17)
        Me.labelSeparador3.Text = "     "
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(71, 17)
        Me.ToolStripStatusLabel1.Text = "Mês Aberto:"
        '
        'lblMesAnoAberto
        '
        Me.lblMesAnoAberto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMesAnoAberto.Name = "lblMesAnoAberto"
        Me.lblMesAnoAberto.Size = New System.Drawing.Size(12, 17)
        Me.lblMesAnoAberto.Text = "-"
        '
        'labelSeparador5
        '
        Me.labelSeparador5.Name = "labelSeparador5"
        Me.labelSeparador5.Size = New System.Drawing.Size(328, 17)
        Me.labelSeparador5.Spring = True
        Me.labelSeparador5.Text = "     "
        '
        'labelVersao
        '
        Me.labelVersao.Name = "labelVersao"
        Me.labelVersao.Size = New System.Drawing.Size(45, 17)
        Me.labelVersao.Text = "Versão:"
        '
        'labelNumeroVersao
        '
        Me.labelNumeroVersao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelNumeroVersao.Name = "labelNumeroVersao"
        Me.labelNumeroVersao.Size = New System.Drawing.Size(12, 17)
        Me.labelNumeroVersao.Text = "-"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(48, 48)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btBensIndividuais, Me.btBensMassa, Me.btRelAuditoriaInterna, Me.ToolStripSeparator10})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(784, 55)
        Me.ToolStrip1.TabIndex = 9
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btBensIndividuais
        '
        Me.btBensIndividuais.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btBensIndividuais.Image = CType(resources.GetObject("btBensIndividuais.Image"), System.Drawing.Image)
        Me.btBensIndividuais.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btBensIndividuais.Name = "btBensIndividuais"
        Me.btBensIndividuais.Size = New System.Drawing.Size(52, 52)
        Me.btBensIndividuais.Text = "Relatório de Bens Individuais"
        '
        'btBensMassa
        '
        Me.btBensMassa.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btBensMassa.Image = CType(resources.GetObject("btBensMassa.Image"), System.Drawing.Image)
        Me.btBensMassa.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btBensMassa.Name = "btBensMassa"
        Me.btBensMassa.Size = New System.Drawing.Size(52, 52)
        Me.btBensMassa.Text = "Relatório de Bens de Massa"
        '
        'btRelAuditoriaInterna
        '
        Me.btRelAuditoriaInterna.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btRelAuditoriaInterna.Image = CType(resources.GetObject("btRelAuditoriaInterna.Image"), System.Drawing.Image)
        Me.btRelAuditoriaInterna.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btRelAuditoriaInterna.Name = "btRelAuditoriaInterna"
        Me.btRelAuditoriaInterna.Size = New System.Drawing.Size(52, 52)
        Me.btRelAuditoriaInterna.Text = "Relatório de Auditoria Interna"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 55)
        '
        'frmPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.MenuPrincipal)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuPrincipal
        Me.Name = "frmPrincipal"
        Me.Text = "Sistema de Controle Patrimonial  -- ATENÇÃO: MÓDULO UTILIZADO SOMENTE PARA CON" & _
            "SULTAS INFERIORES A 2012"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuPrincipal.ResumeLayout(False)
        Me.MenuPrincipal.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuPrincipal As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuRelatorios As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GerenciaisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuBensIndividuais As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuProjDepre As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ucTotDepre As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bensMassaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mutAisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MensaisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents compDepreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents saldContaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents deprePisPasepToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EquipamentoGeralIndividualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents equipGeralToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents equipGerLotRespToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RelatóriosAuxiliaresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents totalContaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CadastraisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents relTipUcMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUcUarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRelOdiMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdiçõesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAdBensMassaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAdicoesConta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BaixasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuResumoBaixaConta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBaixaBensMassa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FerramentasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManutençãoDoBancoDeDadosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CópiaDeSegurançaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RestaurarCópiaDeSegurançaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ConexãoDoBancoDeDadosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents labelHost As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents labelHostname As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents labelSeparador1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents labelUsuario As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents labelUsername As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents labelSeparador2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents labelEmpresa As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents labelNomeEmpresa As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents labelSeparador3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TrocarEmpresaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManutençõesNSSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportaçõesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CadastroDoImobParaExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TotalPorContaEODIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents totContaOdiMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnBensIndividuais As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnRelBaixas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents relAuditoriaInterna As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblMesAnoAberto As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mnMovBensMassa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransferênciasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents transfBensMassa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents labelVersao As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents labelNumeroVersao As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents labelSeparador5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btBensIndividuais As System.Windows.Forms.ToolStripButton
    Friend WithEvents btBensMassa As System.Windows.Forms.ToolStripButton
    Friend WithEvents btRelAuditoriaInterna As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents relICPC As System.Windows.Forms.ToolStripMenuItem

End Class
