' Os relatórios e a exportação que vêm do primeiro commit, pelos seus formulários e botões.
Imports NPOI.HSSF.UserModel

Public Class RelatoriosTests
    Implements IDisposable

    ''' <summary>
    ''' Runs before every test: P001 and P002 are individual assets, M003 and M005 are mass assets,
    ''' P004 is written off in 03/2011 in both imob and baixa, ids 1 and 3 have history for 02/2011
    ''' with other depreciation (380 and 90), and razao holds three months for 1.2.03.01.
    ''' </summary>
    Public Sub New()
        PrepararEmpresa(31,
            "INSERT INTO cad_tipo_uc (id_tipo_uc, descricao, tx_depre, tx_depre69) VALUES (160, 'Transformador', 4, 3.2), (215, 'Medidor', 5, 2.5), (255, 'Linha', 6, 4), (300, 'Poste', 3, 2)",
            "INSERT INTO imob (id, sequencia, num_patrimonial, forma_imobil, transf, conta, odi, ug, id_tipo_uc, descricao_tipo_uc, id_tipo_bem, id_a2, id_uar, tensao_trab, dia_imob, mes_imob, ano_imob, quantidade, quantb, valor_imob, depreciacao, cota_depreciacao, taxa_depreciacao) VALUES " &
            "(1, 1, 'P001', 'I', 'N', '1.2.03.01', '100', '01', 160, 'Transformador', 2, 30, 'U1', 13.8, '15', '02', '2011', 4, 1, 1000, 400, 10, 5), " &
            "(2, 1, 'P002', 'I', 'S', '1.3.01.01', '200', '02', 215, 'Medidor', 9, 0, 'U2', 0, '10', '03', '2011', 1, 0, 500, 500, 5, 5), " &
            "(3, 1, 'M003', 'M', 'N', '1.2.03.02', '100', '01', 300, 'Poste', 5, 7, 'U3', 0, '05', '03', '2011', 10, 0, 2000, 100, 0, 3), " &
            "(4, 1, 'P004', 'I', 'N', '1.2.03.01', '100', '01', 255, 'Linha', 1, 0, 'U4', 0, '01', '01', '2010', 1, 1, 300, 50, 0, 6), " &
            "(5, 1, 'M005', 'M', 'N', '1.2.03.02', '300', '01', 300, 'Poste', 5, 7, 'U3', 0, '20', '06', '2010', 5, 0, 800, 40, 0, 3)",
            "UPDATE imob SET dia_baixa = '20', mes_baixa = '03', ano_baixa = '2011' WHERE id = 4",
            "INSERT INTO baixa (id, sequencia, conta, odi, id_tipo_uc, sub_odd, dia_baixa, mes_baixa, ano_baixa, quantidade, quantb, valor_imob, depreciacao) VALUES (4, 1, '1.2.03.01', '100', 255, 'X', '20', '03', '2011', 1, 1, 300, 50)",
            "INSERT INTO imob_historico (id, sequencia, mes_depre, ano_depre, quantidade, quantb, valor_imob, depreciacao, taxa_depreciacao) VALUES (1, 1, '02', '2011', 4, 0, 1000, 380, 5), (3, 1, '02', '2011', 10, 0, 2000, 90, 3)",
            "INSERT INTO plano_contas (id, descricao) VALUES ('1.2.03.01', 'Máquinas e equipamentos')",
            "INSERT INTO razao (conta, desp, hist, tipoconta, dia, mes, ano, debncz, crencz, saldocz) VALUES " &
            "('1.2.03.01', '6.1.05.01', 'Depreciacao do mes', 'C', '28', '01', '2011', 0, 8, 90), " &
            "('1.2.03.01', '6.1.05.01', 'Depreciacao do mes', 'C', '28', '02', '2011', 0, 10, 100), " &
            "('1.2.03.01', '6.1.05.01', 'Depreciacao do mes', 'C', '31', '03', '2011', 0, 12, 112)",
            "INSERT INTO transferencia (sequencia_transf, ordem_transf, id, sequencia, dia_transf, mes_transf, ano_transf, conta_origem, conta_destino, quantidade, valor_imob) VALUES (1, 1, 3, 1, '15', '03', '2011', '1.2.03.02', '1.2.03.01', 2, 400)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        FecharJanelas()
        RemoverEmpresas()
    End Sub

    ''' <summary>
    ''' Rows come from the grid of the last report opened, so each call sees only the most recent
    ''' print; Coluna keeps row order, so assertions also check the order, and CStr throws on a
    ''' DBNull cell.
    ''' </summary>
    Private Function Linhas() As DataTable
        Return DirectCast(UltimoRelatorio().Grade.DataSource, DataTable)
    End Function

    Private Function Coluna(ByVal nome As String) As List(Of String)
        Return Linhas().Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(nome))).ToList()
    End Function

    <Fact>
    Public Sub BensIndividuaisDoMesAtivoLeImobEDeOutroMesLeOHistorico()
        ' In the month the tests treat as active, P004 is written off and the mass assets stay
        ' out, so only P001 and P002 appear, with P001's depreciation of 400 read from imob.
        Telas.frmPrincipal.menuBensIndividuais.PerformClick()
        Dim tela = Telas.frmRelBensIndividuais
        Assert.Empty(Rodar(Sub() tela.btImprimir.PerformClick()))
        Assert.Equal({"P001", "P002"}, Coluna("patrimonio"))
        Assert.Equal("400", Coluna("depre")(0))
        Assert.Contains("repBensIndividuais.rpt", UltimoRelatorio().TextoRelatorio)

        ' In 02/2011 the rows come from imob_historico: only id 1 is an individual asset there, so
        ' only P001 appears, with 380 in place of 400.
        tela.dtpMesAno.Value = New Date(2011, 2, 1)
        Rodar(Sub() tela.btImprimir.PerformClick())
        Assert.Equal({"P001"}, Coluna("patrimonio"))
        Assert.Equal("380", Coluna("depre")(0))
        Assert.Contains("pDescricao = 02/2011", UltimoRelatorio().TextoRelatorio)
    End Sub

    <Fact>
    Public Sub BensIndividuaisFiltramPorCadaCampo()
        Dim tela = Telas.frmRelBensIndividuais
        tela.Show()
        For Each filtro In New(Caixa As TextBox, Valor As String)() {(tela.txtTipUc, "215"), (tela.txtUc, "9"), (tela.txtUar, "U2"), (tela.txtConta, "1.3"), (tela.txtOdi, "200"), (tela.txtUG, "02"), (tela.txtPatrimonio, "P002")}
            filtro.Caixa.Text = filtro.Valor
            Rodar(Sub() tela.btImprimir.PerformClick())
            Assert.Equal({"P002"}, Coluna("patrimonio"))
            ' The UG box is reset to "00" and not to empty, the value this test uses for no UG
            ' filter.
            filtro.Caixa.Text = IIf(filtro.Caixa Is tela.txtUG, "00", "")
        Next
        ' With the range set to March 2011, P001 (15/02/2011) falls out and P002 (10/03/2011)
        ' stays.
        tela.dtpDataInicial.Value = New Date(2011, 3, 1)
        tela.dtpDataFinal.Value = New Date(2011, 3, 31)
        Rodar(Sub() tela.btImprimir.PerformClick())
        Assert.Equal({"P002"}, Coluna("patrimonio"))
    End Sub

    <Fact>
    Public Sub BensMassaAnaliticoESinteticoComOSufixoDaConfiguracao()
        Telas.frmPrincipal.btBensMassa.PerformClick()
        Dim tela = Telas.frmRelBensMassa
        ' Typing "7" and then moving focus away must pad it to "07".
        tela.txtId_a2.Text = "7"
        tela.txtId_a2.Focus()
        tela.txtConta.Focus()
        Assert.Equal("07", tela.txtId_a2.Text)

        Dim sufixos As New List(Of String)
        For Each config In {"'N', 'N'", "'S', 'N'", "'N', 'S'", "'S', 'S'"}
            ' Splitting "'S', 'N'" on the comma gives "'S'" and " 'N'", so each pass sets both
            ' flags in one UPDATE; the leading space does not change the SQL.
            Rodar(Sub() Executar("UPDATE config SET correcao = " & config.Split(","c)(0) & ", reavaliacao = " & config.Split(","c)(1)))
            Rodar(Sub() tela.btImprimir.PerformClick())
            sufixos.Add(UltimoRelatorio().TextoRelatorio.Split({vbCrLf}, StringSplitOptions.None)(0))
        Next
        ' Expected first line of the report text for each flag pair: no suffix, _C for correcao,
        ' _R for reavaliacao, _CR for both.
        Assert.Equal({"Relatório: repBensMassa.rpt", "Relatório: repBensMassa_C.rpt", "Relatório: repBensMassa_R.rpt", "Relatório: repBensMassa_CR.rpt"}, sufixos)
        Assert.Equal({"M003", "M005"}, Coluna("patrimonio"))

        tela.dtpMesAno.Value = New Date(2011, 2, 1)
        Rodar(Sub() tela.btImprimir.PerformClick())
        Assert.Contains("pDescricao = 02/2011", UltimoRelatorio().TextoRelatorio)

        ' The flags stay at 'S','S' from the loop and the month stays at 02/2011, so the summary
        ' report uses _CR and the only history row for a mass asset, M003 with 90.
        tela.rdbSintetico.Checked = True
        Rodar(Sub() tela.btImprimir.PerformClick())
        Assert.Contains("repBensMassaResumido_CR.rpt", UltimoRelatorio().TextoRelatorio)
        Assert.Equal({"90"}, Coluna("depre"))
    End Sub

    <Fact>
    Public Sub UcsTotalmenteDepreciadasOriginalECmc()
        Telas.frmPrincipal.ucTotDepre.PerformClick()
        Dim tela = Telas.frmRelTotDepre
        Rodar(Sub() tela.btImprimir.PerformClick())
        ' Only P002 has depreciação equal to valor_imob (500), so TUC 215 is the only one
        ' expected.
        Assert.Equal({"215"}, Coluna("uc"))
        Assert.Contains("pTipRel = 1", UltimoRelatorio().TextoRelatorio)

        tela.rdbCmc.Checked = True
        Rodar(Sub() tela.btImprimir.PerformClick())
        Assert.Contains("pTipRel = 2", UltimoRelatorio().TextoRelatorio)
    End Sub

    <Fact>
    Public Sub RelatorioQueFalhaReabilitaOFormularioEFechaOAguarde()
        ' Both forms are opened before config is emptied; the expected InvalidCastException leaves
        ' PerformClick, and afterwards each form must be enabled again with no frmAguarde open.
        Telas.frmPrincipal.ucTotDepre.PerformClick()
        Telas.frmPrincipal.mnuAdBensMassaMenuItem.PerformClick()
        Rodar(Sub() Executar("DELETE FROM config"))
        For Each caso In New(Tela As Form, Botao As ToolStripButton)() {(Telas.frmRelTotDepre, Telas.frmRelTotDepre.btImprimir), (Telas.frmRelAdBensMassa, Telas.frmRelAdBensMassa.btImprimir)}
            Assert.ThrowsAny(Of InvalidCastException)(Sub() caso.Botao.PerformClick())
            Assert.True(caso.Tela.Enabled)
            Assert.False(Application.OpenForms.OfType(Of frmAguarde)().Any())
        Next
    End Sub

    <Fact>
    Public Sub ComprovanteDeDepreciacaoDoRazaoEPorOdi()
        ' This form starts at 02/2011, not 03/2011, so the razao row for that month gives a credit
        ' of 10.
        Telas.frmPrincipal.compDepreToolStripMenuItem.PerformClick()
        Dim tela = Telas.frmRelCompDepre
        Assert.Equal("02/2011", tela.dtpMesAno.Text)
        Rodar(Sub() tela.btImprimir.PerformClick())
        Assert.Equal({"1.2.03.01"}, Coluna("conta"))
        Assert.Equal("10", Coluna("crencz")(0))

        ' With ODI checked the detailed report is used and a different row set is expected: only
        ' conta 1.3.01.01.
        tela.chkOdi.Checked = True
        Rodar(Sub() tela.btImprimir.PerformClick())
        Assert.Contains("repCompDepreDetalhado.rpt", UltimoRelatorio().TextoRelatorio)
        Assert.Equal({"1.3.01.01"}, Coluna("conta"))
    End Sub

    <Fact>
    Public Sub SaldoDasContasPegaOUltimoLancamentoAteOMes()
        Telas.frmPrincipal.saldContaToolStripMenuItem.PerformClick()
        Rodar(Sub() Telas.frmRelSaldoConta.btImprimir.PerformClick())
        Assert.Equal({"100"}, Coluna("saldocz"))
        Assert.Equal({"Máquinas e equipamentos"}, Coluna("descricao"))
    End Sub

    <Fact>
    Public Sub AdicoesDeBensDeMassaSoFiltramOPeriodoComDuasDatasValidas()
        ' With the default dates only M003 (05/03/2011) is expected; when one date is invalid or
        ' cut short, as in the two cases below, the period is ignored and M005 from 2010 comes
        ' back.
        Telas.frmPrincipal.mnuAdBensMassaMenuItem.PerformClick()
        Dim tela = Telas.frmRelAdBensMassa
        Rodar(Sub() tela.btImprimir.PerformClick())
        Assert.Equal({"M003"}, Coluna("patrimonio"))

        tela.dtpDataInicial.Text = "01/03/20"
        Rodar(Sub() tela.btImprimir.PerformClick())
        Assert.Equal({"M003", "M005"}, Coluna("patrimonio"))

        tela.dtpDataInicial.Text = "31/02/2011"
        Rodar(Sub() tela.btImprimir.PerformClick())
        Assert.Equal({"M003", "M005"}, Coluna("patrimonio"))
    End Sub

    <Fact>
    Public Sub BaixasDeBensIndividuaisNoPeriodo()
        Telas.frmPrincipal.mnRelBaixas.PerformClick()
        Rodar(Sub() Telas.frmRelBaixaBensIndividuais.btImprimir.PerformClick())
        ' The write-off value is expected as the negative of the baixa row's 300.
        Assert.Equal({"P004"}, Coluna("patrimonio"))
        Assert.Equal({"-300"}, Coluna("valor"))
    End Sub

    <Fact>
    Public Sub TransferenciasDeBensDeMassaDoMes()
        Telas.frmPrincipal.transfBensMassa.PerformClick()
        ' This form starts at 03/2011, the month of the one transfer, M003 going to 1.2.03.01.
        Assert.Equal("03/2011", Telas.frmRelTransfBensMassa.dtpMesAno.Text)
        Rodar(Sub() Telas.frmRelTransfBensMassa.btImprimir.PerformClick())
        Assert.Equal({"1.2.03.01"}, Coluna("conta_destino"))
    End Sub

    <Fact>
    Public Sub NadaEncontradoAvisaENaoAbreRelatorio()
        Telas.frmRelTransfBensMassa.Show()
        Telas.frmRelTransfBensMassa.dtpMesAno.Value = New Date(2011, 1, 1)
        ' January 2011 has no transfers: the only message is the warning, trailing space included,
        ' no frmRelatorio opens, and the form is enabled again.
        Assert.Equal({"Nenhum resultado encontrado "}, Rodar(Sub() Telas.frmRelTransfBensMassa.btImprimir.PerformClick()))
        Assert.False(Application.OpenForms.OfType(Of frmRelatorio)().Any())
        Assert.True(Telas.frmRelTransfBensMassa.Enabled)
    End Sub

    Private Function Exportar(ByVal opcao As RadioButton, ByVal incremental As Boolean) As HSSFSheet
        ' An existing file is deleted first, so the file read later must be the one this export
        ' wrote.
        Dim arquivo As String = IO.Path.Combine(IO.Path.GetTempPath(), "imob_teste.xls")
        IO.File.Delete(arquivo)
        Dim tela = Telas.frmExportacaoExcelImob
        opcao.Checked = True
        ' Both radio buttons are set explicitly so each call picks its mode without depending on
        ' the one before.
        tela.rbIncremental.Checked = incremental
        tela.rbOriginal.Checked = Not incremental
        tela.txtNmArquivo.Text = arquivo
        Assert.Equal({"Arquivo gerado com sucesso!"}, Rodar(Sub() tela.btExportar.PerformClick()))
        ' The workbook is read in its constructor, so the returned sheet can still be used after
        ' the stream closes.
        Using leitura As New IO.FileStream(arquivo, IO.FileMode.Open)
            Return DirectCast(New HSSFWorkbook(leitura).GetSheetAt(0), HSSFSheet)
        End Using
    End Function

    ''' <summary>
    ''' Finds the column by its header text in row 0 and returns a Double for numeric cells and a
    ''' String otherwise; Nothing means no header matched.
    ''' </summary>
    Private Function Valor(ByVal folha As HSSFSheet, ByVal linha As Integer, ByVal campo As String) As Object
        Dim cabecalho = folha.GetRow(0)
        For c As Integer = 0 To cabecalho.LastCellNum - 1
            If cabecalho.GetCell(c).StringCellValue = campo Then
                Dim celula = folha.GetRow(linha).GetCell(c)
                If celula.CellType = NPOI.SS.UserModel.CellType.Numeric Then Return celula.NumericCellValue
                Return celula.StringCellValue
            End If
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub ExportacaoParaExcelEscreveCabecalhoETaxas()
        Telas.frmPrincipal.CadastroDoImobParaExcelToolStripMenuItem.PerformClick()
        Dim folha = Exportar(Telas.frmExportacaoExcelImob.rbTodos, False)
        Assert.Equal("id", folha.GetRow(0).GetCell(0).StringCellValue)
        ' LastRowNum is zero-based with the header at row 0, so 5 means all five assets were
        ' exported.
        Assert.Equal(5, folha.LastRowNum)
        Assert.Equal("P001", Valor(folha, 1, "num_patrimonial"))
        Assert.Equal(1000.0, Valor(folha, 1, "valor_imob"))
        ' Rows come out ordered by conta, and the rate is not copied from imob: P001 stores 5 but
        ' is expected at 3.2, the tx_depre69 of TUC 160.
        Assert.Equal({3.2, 6.0, 3.0, 3.0, 2.5}, Enumerable.Range(1, 5).Select(Function(l) CDbl(Valor(folha, l, "taxa_depreciacao"))))

        folha = Exportar(Telas.frmExportacaoExcelImob.rbBensServido, True)
        ' P001 has 4 units with 1 written off, so the in-service export keeps 3/4: 1000 × 3/4 =
        ' 750 and 400 × 3/4 = 300; P004 is left out, giving 4 rows.
        Assert.Equal(750.0, Valor(folha, 1, "valor_imob"))
        Assert.Equal(300.0, Valor(folha, 1, "depreciacao"))
        Assert.Equal(4, folha.LastRowNum)

        Assert.Equal(4, Exportar(Telas.frmExportacaoExcelImob.rbAdicoes, False).LastRowNum)
        folha = Exportar(Telas.frmExportacaoExcelImob.rbBaixas, False)
        Assert.Equal(1, folha.LastRowNum)
        ' The write-off sheet names its column "patrimonio" and not "num_patrimonial".
        Assert.Equal("P004", Valor(folha, 1, "patrimonio"))

        ' With both keys of M005 set to NULL the export must still write five rows, and the last
        ' row keeps 2.5.
        Rodar(Sub() Executar("UPDATE imob SET id_tipo_bem = NULL, id_tipo_uc = NULL WHERE id = 5"))
        folha = Exportar(Telas.frmExportacaoExcelImob.rbTodos, False)
        Assert.Equal(5, folha.LastRowNum)
        Assert.Equal(2.5, Valor(folha, 5, "taxa_depreciacao"))
    End Sub

    <Fact>
    Public Sub ExportacaoSemNomeDeArquivoAvisa()
        Telas.frmExportacaoExcelImob.Show()
        Assert.Equal({"Informe o nome e o caminho do arquivo XLS para exportação!"}, Rodar(Sub() Telas.frmExportacaoExcelImob.btExportar.PerformClick()))
    End Sub

End Class
