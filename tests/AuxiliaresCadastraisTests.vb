' Relatórios Auxiliares e Cadastrais: totais por conta, por conta e ODI/Tipo de UC, Tipo de UC,
' Tipo de UC / UC / UAR e ODIs.
Public Class AuxiliaresCadastraisTests
    Implements IDisposable

    ''' <summary>
    ''' Each imob row sets conta, ODI, tipo de UC, tipo de bem and UAR for the grouping tests. The
    ''' February imob_historico rows feed the other-month totals, and the January row must stay out.
    ''' cad_tipo_uc goes in as 20 before 10, yet the Tipo de UC report is expected to list 10 first.
    ''' </summary>
    Public Sub New()
        ' O bem 4 está todo baixado; o 5 foi imobilizado depois do mês ativo (03/2011).
        PrepararEmpresa(61,
            "INSERT INTO imob (id, sequencia, conta, descricao_conta, odi, descricao_odi, id_tipo_uc, descricao_tipo_uc, id_tipo_bem, descricao_tipo_bem, id_uar, descricao_uar, dia_imob, mes_imob, ano_imob, quantidade, quantb, valor_imob, depreciacao) VALUES " &
            "(1, 1, '1.1', 'Conta A', 'O1', 'ODI Um', 10, 'Tuc Dez', 1, 'Bem Um', 'U1', 'Uar Um', '05', '03', '2011', 2, 0, 100, 10), " &
            "(2, 1, '1.1', 'Conta A', 'O2', 'ODI Dois', 10, 'Tuc Dez', 2, 'Bem Dois', 'U2', 'Uar Dois', '20', '01', '2011', 1, 0, 50, 5), " &
            "(3, 1, '1.1', 'Conta A', 'O1', 'ODI Um', 20, 'Tuc Vinte', 1, 'Bem Um', 'U1', 'Uar Um', '10', '03', '2011', 3, 0, 30, 3), " &
            "(4, 1, '2.2', 'Conta B', 'O1', 'ODI Um', 20, 'Tuc Vinte', 3, 'Bem Tres', 'U3', 'Uar Tres', '31', '03', '2011', 1, 1, 70, 7), " &
            "(5, 1, '2.2', 'Conta B', 'O2', 'ODI Dois', 10, 'Tuc Dez', 1, 'Bem Um', 'U1', 'Uar Um', '01', '04', '2011', 4, 1, 40, 4)",
            "INSERT INTO imob_historico (id, sequencia, mes_depre, ano_depre, quantidade, quantb, valor_imob, depreciacao) VALUES " &
            "(1, 1, '02', '2011', 5, 0, 500, 50), (2, 1, '02', '2011', 1, 1, 60, 6), (4, 1, '02', '2011', 1, NULL, 80, 8), " &
            "(1, 1, '01', '2011', 9, 0, 900, 90)",
            "INSERT INTO cad_tipo_uc VALUES (20, 'Tuc Vinte', 5, 6), (10, 'Tuc Dez', 3.5, 4)")
    End Sub

    ''' <summary>
    ''' Windows close first. RemoverEmpresas then drops patrimonio_61 and its nss.empresas row, so
    ''' each test starts again from the constructor's data.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        FecharJanelas()
        RemoverEmpresas()
    End Sub

    ' Clica em Imprimir sem mensagem e devolve as linhas que o visualizador mostra.
    Private Function Imprimir(ByVal botao As ToolStripButton) As String()
        ' Any MsgBox shown during the click fails the test, because Rodar returns every text it
        ' answered. The caller must have shown the form already.
        Assert.Empty(Rodar(Sub() botao.PerformClick()))
        Dim tabela = DirectCast(UltimoRelatorio().Grade.DataSource, DataTable)
        ' Every column of the grid's DataTable is joined with " | " in the table's own order.
        ' InvariantCulture keeps decimals written as 3.5, not with a local comma.
        Return tabela.Rows.Cast(Of DataRow)().Select(Function(r) String.Join(" | ", r.ItemArray.Select(Function(v) Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)))).ToArray()
    End Function

    <Fact>
    Public Sub TotaisPorContaDoMesAtivoSomamOsBensEmServicoDeImob()
        Telas.frmTotalConta.Show()
        ' Conta A sums bens 1, 2 and 3: quantity 2+1+3 = 6, value 100+50+30 = 180. Conta B shows
        ' only bem 5 (quantity 4, quantb 1, value 40). Bem 4 drops out because its quantb equals
        ' its quantidade, and bem 5's April date does not exclude it.
        Assert.Equal({"1.1 | Conta A | 6 | 0 | 180 | 18", "2.2 | Conta B | 4 | 1 | 40 | 4"}, Imprimir(Telas.frmTotalConta.btImprimir))
        ' The period label comes from the data_processamento 2011-03-01 that PrepararEmpresa
        ' writes.
        Assert.Contains("pDescricao = 03/2011", UltimoRelatorio().TextoRelatorio)
    End Sub

    <Fact>
    Public Sub TotaisPorContaDeOutroMesLeemOHistoricoDaqueleMes()
        Telas.frmTotalConta.Show()
        Telas.frmTotalConta.dtpMesAno.Value = DateSerial(2011, 2, 1)
        ' February is read from imob_historico. Bem 2's row (quantidade 1, quantb 1) drops out,
        ' bem 4's NULL quantb shows as 0, and bem 1's January row is ignored.
        Assert.Equal({"1.1 | Conta A | 5 | 0 | 500 | 50", "2.2 | Conta B | 1 | 0 | 80 | 8"}, Imprimir(Telas.frmTotalConta.btImprimir))
    End Sub

    <Fact>
    Public Sub TotaisPorContaEOdiDosBensEmServico()
        Telas.frmTotalContaOdi.Show()
        ' Bens 1 and 3 share O1 (2+3 = 5, 100+30 = 130), and bem 4 is again left out.
        Assert.Equal({"1.1 | Conta A | O1 | ODI Um | 5 | 0 | 130 | 13", "1.1 | Conta A | O2 | ODI Dois | 1 | 0 | 50 | 5",
                      "2.2 | Conta B | O2 | ODI Dois | 4 | 1 | 40 | 4"}, Imprimir(Telas.frmTotalContaOdi.btImprimir))
    End Sub

    <Fact>
    Public Sub OpcaoTipoDeUcAgrupaPorTipoDeUcEmVezDeOdi()
        Telas.frmTotalContaOdi.Show()
        Telas.frmTotalContaOdi.rbTipoUc.Checked = True
        ' Tipo 10 in Conta A joins bens 1 and 2 (2+1 = 3, 100+50 = 150).
        Assert.Equal({"1.1 | Conta A | 10 | Tuc Dez | 3 | 0 | 150 | 15", "1.1 | Conta A | 20 | Tuc Vinte | 3 | 0 | 30 | 3",
                      "2.2 | Conta B | 10 | Tuc Dez | 4 | 1 | 40 | 4"}, Imprimir(Telas.frmTotalContaOdi.btImprimir))
        Assert.Contains("pTitulo = Totais por Conta e Tipo de UC", UltimoRelatorio().TextoRelatorio)
    End Sub

    <Fact>
    Public Sub TotalPorContaEOdiDosBensImobilizadosNoMesAtivo()
        Telas.frmRelTotalConta.Show()
        ' Only March acquisitions count here. Bens 1 and 3 give 2 bens with quantity 5, and bem 4
        ' counts even though fully written off. Bem 2 (January) and bem 5 (April) stay out.
        Assert.Equal({"1.1 | Conta A | O1 | ODI Um | 2 | 5 | 130 | 13", "2.2 | Conta B | O1 | ODI Um | 1 | 1 | 70 | 7"}, Imprimir(Telas.frmRelTotalConta.btImprimir))
    End Sub

    <Fact>
    Public Sub PeriodoDeAquisicaoLimitaTotalPorContaEOdi()
        Telas.frmRelTotalConta.Show()
        ' Both ends are inclusive: bem 2 on 20/01 and bem 1 on 05/03 appear, while bem 3 on 10/03
        ' does not.
        Telas.frmRelTotalConta.dtpDataInicial.Text = "20/01/2011"
        Telas.frmRelTotalConta.dtpDataFinal.Text = "05/03/2011"
        Assert.Equal({"1.1 | Conta A | O1 | ODI Um | 1 | 2 | 100 | 10", "1.1 | Conta A | O2 | ODI Dois | 1 | 1 | 50 | 5"}, Imprimir(Telas.frmRelTotalConta.btImprimir))

        ' An empty end date lifts the upper bound, so bens 1 to 5 fall into four conta/ODI groups.
        Telas.frmRelTotalConta.dtpDataFinal.Text = ""
        Assert.Equal(4, Imprimir(Telas.frmRelTotalConta.btImprimir).Length)
    End Sub

    <Fact>
    Public Sub TiposDeUcCadastrados()
        Telas.frmRelTipoUc.Show()
        Assert.Equal({"10 | Tuc Dez | 3.5 | 4", "20 | Tuc Vinte | 5 | 6"}, Imprimir(Telas.frmRelTipoUc.btImprimir))
    End Sub

    <Fact>
    Public Sub CombinacoesTipoDeUcUcUarDoTipoDeUcPedido()
        Telas.frmRelUcUar.Show()
        Telas.frmRelUcUar.txtTipUc.Text = "10"
        ' Bens 1 and 5 have the same tipo de bem and UAR, so that pair appears only once.
        Assert.Equal({"10 | Tuc Dez | 1 | Bem Um | U1 | Uar Um", "10 | Tuc Dez | 2 | Bem Dois | U2 | Uar Dois"}, Imprimir(Telas.frmRelUcUar.btImprimir))
    End Sub

    <Fact>
    Public Sub OdiPedidoComQuantidadeDeBensEValor()
        Telas.frmRelOdi.Show()
        Telas.frmRelOdi.txtOdi.Text = "O1"
        ' Bens 1, 3 and 4 carry O1, with fully written-off bem 4 included: 100+30+70 = 200.
        Assert.Equal({"O1 | ODI Um | 3 | 200"}, Imprimir(Telas.frmRelOdi.btImprimir))
    End Sub

End Class
