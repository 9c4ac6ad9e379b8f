' Relatórios > Gerenciais: projeção de depreciação, ICPC 01, mutação do AIS, auditoria interna e
' movimentação de bens de massa.
Public Class GerenciaisNovosTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        FecharJanelas()
        RemoverEmpresas()
    End Sub

    ''' <summary>
    ''' Returns the DataTable behind the grid of the last report viewer.
    ''' </summary>
    Private Function Linhas() As DataTable
        Return DirectCast(UltimoRelatorio().Grade.DataSource, DataTable)
    End Function

    ''' <summary>
    ''' Values keep their .NET type, so expected arrays must match it: Integer for uc, Double for
    ''' money, Long for tx_depre69.
    ''' </summary>
    Private Function Coluna(ByVal nome As String) As Object()
        Return Linhas().Rows.Cast(Of DataRow)().Select(Function(r) r(nome)).ToArray()
    End Function

    <Fact>
    Public Sub ProjecaoSomaOGrupoMesAMesDesdeOMesAbertoSemPassarDoValor()
        ' Tipo 10 holds bens 1 to 3, and tipo 20 holds bem 4 with id_a2 3. Bem 3's quantb equals
        ' its quantidade, so it drops out. That leaves tipo 10 with 1200+600 = 1800 and quantity
        ' 2.
        PrepararEmpresa(41, "INSERT INTO imob (id, sequencia, conta, id_tipo_uc, descricao_tipo_uc, id_a2, quantidade, quantb, valor_imob, depreciacao, taxa_depreciacao) VALUES " &
                        "(1, 1, '1320', 10, 'Transformador', NULL, 1, 0, 1200, 0, 10), (2, 1, '1320', 10, 'Transformador', NULL, 1, 0, 600, 590, 20), " &
                        "(3, 1, '1320', 10, 'Transformador', NULL, 1, 1, 900, 0, 10), (4, 1, '1320', 20, 'Medidor', 3, 2, 0, 2400, 100, 5)")
        Telas.frmRelProjDepre.Show()
        ' The month starts at the open month taken from data_processamento.
        Assert.Equal("03/2011", Telas.frmRelProjDepre.dtpMesAno.Text)
        Telas.frmRelProjDepre.dtpMesAno.Value = #4/1/2011#
        ' Two months from April give a 04/2011 row and a 05/2011 row for each group.
        Telas.frmRelProjDepre.numMeses.Value = 2
        Assert.Empty(Rodar(Sub() Telas.frmRelProjDepre.btImprimir.PerformClick()))

        ' Abril é o 2º mês a depreciar (março está aberto); o bem 2 para em 600 e o 3 está baixado.
        Assert.Contains("Relatório: repProjDepre.rpt", UltimoRelatorio().TextoRelatorio)
        Assert.Equal({"04/2011", "05/2011", "04/2011", "05/2011"}, Coluna("mesano"))
        Assert.Equal({10, 10, 20, 20}, Coluna("uc"))
        ' A NULL id_a2 on tipo 10 comes out as 0.
        Assert.Equal({0, 0, 3, 3}, Coluna("id_a2"))
        Assert.Equal({"Transformador", "Transformador", "Medidor", "Medidor"}, Coluna("descricao"))
        Assert.Equal({1800.0, 1800.0, 2400.0, 2400.0}, Coluna("valor"))
        Assert.Equal({2.0, 2.0, 2.0, 2.0}, Coluna("quant"))
        ' Monthly quotas are 1200 x 10% / 12 = 10 for bem 1, 600 x 20% / 12 = 10 for bem 2 and
        ' 2400 x 5% / 12 = 10 for bem 4. In April bem 1 is at 20 and bem 2 is capped at 600,
        ' giving 620, while bem 4 has gone from 100 to 120. May adds one more quota to each bem
        ' below its cap.
        Assert.Equal({620.0, 630.0, 120.0, 130.0}, Coluna("depre").Select(Function(v) Math.Round(CDbl(v), 6)))
    End Sub

    <Fact>
    Public Sub IcpcUsaTxDepre69OndeARegraDaExportacaoManda()
        ' Ordem das linhas (tipo de UC, id) e taxa esperada: 160 sem A2 (999) -> bem; 160 A2 5 -> 69;
        ' 9/215 -> 69; 2/215 -> bem; 255 13,8 kV -> 69; 255 tensão 0 (999) -> bem; 255 138 kV -> bem.
        PrepararEmpresa(41, "INSERT INTO cad_tipo_uc (id_tipo_uc, tx_depre, tx_depre69) VALUES (160, 7, 5), (215, 7, 5), (255, 7, 5)",
                        "INSERT INTO imob (id, sequencia, conta, descricao_tipo_uc, id_tipo_bem, id_tipo_uc, id_a2, tensao_trab, quantidade, quantb, valor_imob, depreciacao, taxa_depreciacao) VALUES " &
                        "(1, 1, '1320', 'Poste', 1, 160, NULL, NULL, 1, 0, 1200, 0, 10), (2, 1, '1320', 'Poste', 1, 160, 5, NULL, 1, 0, 1200, 0, 10), " &
                        "(3, 1, '1320', 'Chave', 9, 215, NULL, NULL, 1, 0, 1200, 0, 10), (4, 1, '1320', 'Chave', 2, 215, NULL, NULL, 1, 0, 1200, 0, 10), " &
                        "(5, 1, '1320', 'Trafo', 1, 255, NULL, 13.8, 1, 0, 1200, 0, 10), (6, 1, '1320', 'Trafo', 1, 255, NULL, 0, 1, 0, 1200, 0, 10), " &
                        "(7, 1, '1320', 'Trafo', 1, 255, NULL, 138, 1, 0, 1200, 1190, 10), (8, 1, '1320', 'Trafo', 9, 215, NULL, NULL, 1, 1, 1200, 0, 10)")
        Telas.frmRelICPC.Show()
        ' May as the end month makes March, April and May the three quotas.
        Telas.frmRelICPC.dtpMesAno.Value = #5/1/2011#
        Assert.Empty(Rodar(Sub() Telas.frmRelICPC.btImprimir.PerformClick()))

        ' Março a maio: 3 cotas de 1200 x taxa / 1200.
        Assert.Contains("Relatório: repICPC_01.rpt", UltimoRelatorio().TextoRelatorio)
        ' Bem 8 is fully written off and absent, so seven rows remain.
        Assert.Equal({10.0, 5.0, 5.0, 10.0, 5.0, 10.0, 10.0}, Coluna("taxa_depreciacao"))
        ' Taxa 10 gives 3 x 10 = 30 and taxa 5 gives 15. Bem 7 starts at 1190, so 1190 + 30 is
        ' held at its value of 1200.
        Assert.Equal({30.0, 15.0, 15.0, 30.0, 15.0, 30.0, 1200.0}, Coluna("depre").Select(Function(v) Math.Round(CDbl(v), 6)))
        Assert.Equal("05/2011", Coluna("mesano")(0))
        ' tx_depre69 is the 5 from cad_tipo_uc, returned as Long.
        Assert.Equal(5L, Coluna("tx_depre69")(0))
    End Sub

    <Fact>
    Public Sub MutacaoFechaComAnteriorMaisAdicoesMenosBaixasEMaisTransferencias()
        ' Bem 5 is from April and falls outside the period. Bem 3 enters 1330 with transf 'S', so
        ' it counts as a transfer into 1330, not as an addition.
        PrepararEmpresa(41, "INSERT INTO imob (id, sequencia, conta, transf, dia_imob, mes_imob, ano_imob, quantidade, valor_imob) VALUES " &
                        "(1, 1, '1320', 'N', '10', '02', '2011', 1, 1000), (2, 1, '1320', 'N', '05', '03', '2011', 1, 500), " &
                        "(3, 1, '1330', 'S', '20', '03', '2011', 1, 300), (4, 1, '1340', 'N', '01', '01', '2011', 1, 80), (5, 1, '1320', 'N', '01', '04', '2011', 1, 700)",
                        "INSERT INTO baixa (id, sequencia, conta, dia_baixa, mes_baixa, ano_baixa, valor_imob) VALUES (1, 1, '1320', '15', '02', '2011', 100), (2, 1, '1320', '10', '03', '2011', 200)",
                        "INSERT INTO transferencia (sequencia_transf, ordem_transf, dia_transf, mes_transf, ano_transf, conta_origem, conta_destino, valor_imob) VALUES " &
                        "(1, 1, '20', '03', '2011', '1320', '1330', 300), (2, 1, '02', '02', '2011', '1340', '1320', 50)")
        Telas.frmRelMutacaoAis.Show()
        Assert.Empty(Rodar(Sub() Telas.frmRelMutacaoAis.btImprimir.PerformClick()))

        ' The default period is the whole open month.
        Assert.Contains("pDescricao = 01/03/2011 a 31/03/2011", UltimoRelatorio().TextoRelatorio)
        Assert.Equal({"1320", "1330", "1340"}, Coluna("conta"))
        ' For 1320: 1000 acquired in February, minus 100 written off in February, plus 50 moved in
        ' from 1340, gives 950. For 1340: 80 - 50 = 30.
        Assert.Equal({950.0, 0.0, 30.0}, Coluna("saldo_anterior"))
        Assert.Equal({500.0, 0.0, 0.0}, Coluna("adicoes"))
        Assert.Equal({200.0, 0.0, 0.0}, Coluna("baixas"))
        Assert.Equal({0.0, 300.0, 0.0}, Coluna("transf_entrada"))
        Assert.Equal({300.0, 0.0, 0.0}, Coluna("transf_saida"))
        For Each r As DataRow In Linhas().Rows
            ' Each row must close. For 1320: 950 + 500 - 200 + 0 - 300 = 950.
            Assert.Equal(r("saldo_anterior") + r("adicoes") - r("baixas") + r("transf_entrada") - r("transf_saida"), r("saldo_final"))
        Next
    End Sub

    <Fact>
    Public Sub AuditoriaListaOsBensEmServicoPorContaOdiELocal()
        PrepararEmpresa(41, "INSERT INTO imob (id, sequencia, num_patrimonial, forma_imobil, conta, odi, nome_uc, local_instalacao, quantidade, quantb, valor_imob, depreciacao) VALUES " &
                        "(1, 1, 'A1', 'I', '1320', '01', 'Trafo', 'Subestação Centro', 1, 0, 1000, 100), (2, 1, 'A2', 'M', '1320', '01', 'Poste', 'Rua Norte', 10, 2, 500, 50), " &
                        "(3, 1, 'A3', 'I', '1320', '01', 'Trafo', 'Subestação Centro', 1, 1, 900, 90), (4, 1, 'A4', 'I', '1330', '02', 'Medidor', 'Subestação Centro', 1, 0, 200, 20)")
        Telas.frmRelAuditoriaInterna.Show()
        Telas.frmRelAuditoriaInterna.txtConta.Text = "1320"
        Telas.frmRelAuditoriaInterna.txtOdi.Text = "01"
        Assert.Empty(Rodar(Sub() Telas.frmRelAuditoriaInterna.btImprimir.PerformClick()))
        ' A3 is fully written off and absent. A2's quantity is 10 - 2 = 8, while its value stays
        ' 500.
        Assert.Equal({"A2", "A1"}, Coluna("patrimonio"))
        Assert.Equal({"Poste", "Trafo"}, Coluna("uc"))
        Assert.Equal({8.0, 1.0}, Coluna("quant"))
        Assert.Equal({500.0, 1000.0}, Coluna("valor"))
        Assert.Equal({50.0, 100.0}, Coluna("depre"))

        Telas.frmRelAuditoriaInterna.txtConta.Text = ""
        Telas.frmRelAuditoriaInterna.txtOdi.Text = ""
        ' Clearing conta and ODI drops those filters. The location matches on part of its text, so
        ' "Centro" finds A1 and A4 in "Subestação Centro".
        Telas.frmRelAuditoriaInterna.txtLocal.Text = "Centro"
        Assert.Empty(Rodar(Sub() Telas.frmRelAuditoriaInterna.btImprimir.PerformClick()))
        Assert.Equal({"A1", "A4"}, Coluna("patrimonio"))
    End Sub

    <Fact>
    Public Sub MovimentacaoMostraAdicoesEBaixasDeMassaNoPeriodo()
        PrepararEmpresa(41, "INSERT INTO imob (id, sequencia, num_patrimonial, forma_imobil, conta, odi, dia_imob, mes_imob, ano_imob, quantidade, quantb, valor_imob) VALUES " &
                        "(1, 1, 'M1', 'M', '1320', '01', '05', '03', '2011', 10, 2, 1000), (2, 1, 'M2', 'M', '1320', '01', '10', '02', '2011', 5, 0, 500), " &
                        "(3, 1, 'I1', 'I', '1320', '01', '06', '03', '2011', 1, 1, 300)",
                        "INSERT INTO baixa (id, sequencia, conta, odi, dia_baixa, mes_baixa, ano_baixa, quantb, valor_imob) VALUES " &
                        "(1, 1, '1320', '01', '20', '03', '2011', 2, 200), (3, 1, '1320', '01', '21', '03', '2011', 1, 300)")
        Telas.frmRelMovBensMassa.Show()
        Assert.Empty(Rodar(Sub() Telas.frmRelMovBensMassa.btImprimir.PerformClick()))

        Assert.Contains("Relatório: repMovBensMassa.rpt", UltimoRelatorio().TextoRelatorio)
        ' Only the mass asset M1 moves in March: its addition on 05/03 with quantity 10 and its
        ' write-off on 20/03 with quantb 2. M2 is from February, and the individual I1 is left out
        ' on both sides.
        Assert.Equal({#3/5/2011#, #3/20/2011#}, Coluna("data").Select(Function(v) CDate(v)))
        Assert.Equal({"Adição", "Baixa"}, Coluna("tipo"))
        Assert.Equal({"M1", "M1"}, Coluna("patrimonio"))
        Assert.Equal({10.0, 2.0}, Coluna("quant"))
        Assert.Equal({1000.0, 200.0}, Coluna("valor"))
    End Sub

    <Fact>
    Public Sub SemDadosCadaRelatorioAvisaNenhumResultado()
        ' Company 42 gets the schema and config but no asset rows.
        PrepararEmpresa(42)
        For Each tela As Form In New Form() {Telas.frmRelProjDepre, Telas.frmRelICPC, Telas.frmRelMutacaoAis, Telas.frmRelAuditoriaInterna, Telas.frmRelMovBensMassa}
            tela.Show()
            ' Each form must have a ToolStrip named tsMenuPrincipal holding an item named
            ' btImprimir.
            Dim botao = DirectCast(tela.Controls("tsMenuPrincipal"), ToolStrip).Items("btImprimir")
            Assert.Equal({"Nenhum resultado encontrado"}, Rodar(Sub() botao.PerformClick()))
        Next
        ' No report window opens when there is nothing to show.
        Assert.Empty(Application.OpenForms.OfType(Of frmRelatorio)())
    End Sub

End Class
