' Relatórios > Adições e Baixas: bens individuais, total por conta, baixas de massa e resumo.
Public Class AdicoesBaixasTests
    Implements IDisposable

    ' Mês ativo 03/2011. Bens: P1 e P7 individuais em março; P2 e P6 de massa em março; P3 veio
    ' de transferência; P4 é de fevereiro; P5 não tem quantidade. Baixas: P2 e P1 em 1320, P6 em
    ' fevereiro e em 31/03, P7 em abril.
    Public Sub New()
        PrepararEmpresa(71,
            "INSERT INTO imob (id, sequencia, num_patrimonial, forma_imobil, transf, conta, descricao_conta, odi, dia_imob, mes_imob, ano_imob, quantidade, quantb, valor_imob, depreciacao) VALUES " &
            "(1, 1, 'P1', 'I', 'N', '1320', 'Máquinas', '10', '05', '03', '2011', 1, 0, 1000, 100), " &
            "(2, 1, 'P2', 'M', 'N', '1320', 'Máquinas', '10', '10', '03', '2011', 10, 0, 500, 50), " &
            "(3, 1, 'P3', 'M', 'S', '1320', 'Máquinas', '10', '15', '03', '2011', 1, 0, 300, 30), " &
            "(4, 1, 'P4', 'I', 'N', '1330', 'Edificações', '20', '28', '02', '2011', 1, 0, 700, 70), " &
            "(5, 1, 'P5', 'I', 'N', '1330', 'Edificações', '20', '01', '03', '2011', 0, 0, 50, 5), " &
            "(6, 1, 'P6', 'M', 'N', '1330', 'Edificações', '20', '31', '03', '2011', 4, 1, 400, 40), " &
            "(7, 1, 'P7', 'I', 'N', '1330', 'Edificações', '20', '12', '03', '2011', 1, 0, 900, 90)",
            "INSERT INTO baixa (id, sequencia, conta, odi, dia_baixa, mes_baixa, ano_baixa, quantidade, valor_imob, depreciacao) VALUES " &
            "(2, 1, '1320', '10', '15', '03', '2011', 3, 150, 15), " &
            "(1, 1, '1320', '10', '20', '03', '2011', 1, 1000, 100), " &
            "(6, 1, '1330', '20', '10', '02', '2011', 1, 100, 10), " &
            "(6, 1, '1330', '20', '31', '03', '2011', 1, 100, 12), " &
            "(7, 1, '1330', '20', '01', '04', '2011', 1, 900, 90)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        FecharJanelas()
        RemoverEmpresas()
    End Sub

    ' Clica em Imprimir do formulário (já aberto, com o período padrão de março) e devolve as
    ' linhas que o visualizador mostra, com as colunas pedidas separadas por "|".
    Private Function Imprimir(ByVal tela As Form, ByVal botao As ToolStripButton, ByVal arquivo As String, ByVal ParamArray colunas() As String) As String()
        Assert.Empty(Rodar(Sub()
                               tela.Show()
                               botao.PerformClick()
                           End Sub))
        Assert.Contains(arquivo, UltimoRelatorio().TextoRelatorio)
        Dim tabela = DirectCast(UltimoRelatorio().Grade.DataSource, DataTable)
        Return tabela.Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", colunas.Select(Function(c) CStr(r(c))))).ToArray()
    End Function

    <Fact>
    Public Sub AdicoesBensIndividuaisMostraSoOsIndividuaisDoPeriodo()
        Assert.Equal({"P1|1320|05/03/2011|1000", "P7|1330|12/03/2011|900"},
                     Imprimir(Telas.frmRelAdicoesBensIndividuais, Telas.frmRelAdicoesBensIndividuais.btImprimir, "repAdBensIndividuais.rpt", "patrimonio", "conta", "data", "valor"))
    End Sub

    <Fact>
    Public Sub BaixaBensMassaMostraSoAsBaixasDeMassaDoPeriodo()
        Assert.Equal({"P2|15/03/2011|3|-150|-15", "P6|31/03/2011|1|-100|-12"},
                     Imprimir(Telas.frmRelBaixaBensMassa, Telas.frmRelBaixaBensMassa.btImprimir, "repBaixaBensMassa.rpt", "patrimonio", "data", "quant", "valor", "depre"))
    End Sub

    <Fact>
    Public Sub TotalDeAdicoesContaSoAdicoesDoPeriodo()
        Assert.Equal({"1320|Máquinas|2|11|1500", "1330|Edificações|2|5|1300"},
                     Imprimir(Telas.frmRelTotAdContas, Telas.frmRelTotAdContas.btImprimir, "repTotAdContas.rpt", "conta", "descricao", "qtd_bens", "quantidade", "valor"))
    End Sub

    <Fact>
    Public Sub ResumoBaixasContaSoBaixasDoPeriodo()
        Assert.Equal({"1320|Máquinas|2|1150|115", "1330|Edificações|1|100|12"},
                     Imprimir(Telas.frmResumoBaixaConta, Telas.frmResumoBaixaConta.btImprimir, "repResumoBaixaConta.rpt", "conta", "descricao", "qtd_baixas", "valor", "depre"))
    End Sub

End Class
