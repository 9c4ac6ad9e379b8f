' Relatórios > Mensais (Depreciação PIS/PASEP) e Equipamento Geral (Sintético, Lotação/Responsável).
Public Class MensaisEquipTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test and disposes it afterwards, so the forms a test
    ''' opened are closed and the prepared companies removed before the next test runs.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        FecharJanelas()
        RemoverEmpresas()
    End Sub

    ' Um bem: id, conta, odi, tuc, forma, data (dd/MM/yyyy), quantidade, quantb, valor, depreciação, cota, lotação.
    Private Function Bem(ByVal id As Integer, ByVal conta As String, ByVal odi As String, ByVal tuc As Integer, ByVal forma As String, ByVal data As String, _
                         ByVal quant As Double, ByVal quantb As Double, ByVal valor As Double, ByVal depre As Double, ByVal cota As Double, _
                         Optional ByVal lotacao As String = "NULL") As String
        ' The date must be dd/MM/yyyy text: "15/06/2005" splits into "15", "06" and "2005", which
        ' go quoted into dia_imob, mes_imob and ano_imob; text without two slashes makes d(2)
        ' throw.
        Dim d() As String = data.Split("/"c)
        ' InvariantCulture keeps decimals with a point, so 3.5 stays 3.5 and cannot add a comma to
        ' the VALUES list; lotacao goes in unquoted, so the default gives SQL NULL and "2" a
        ' number, while num_patrimonial becomes P-id and the descriptions become "TUC 5", "ODI
        ' 10", the values the tests later read back.
        Return String.Format(Globalization.CultureInfo.InvariantCulture, _
            "INSERT INTO imob (id, sequencia, num_patrimonial, conta, descricao_conta, odi, descricao_odi, id_tipo_uc, descricao_tipo_uc, nome_uc, forma_imobil, " & _
            "dia_imob, mes_imob, ano_imob, quantidade, quantb, valor_imob, depreciacao, cota_depreciacao, id_lotacao) VALUES " & _
            "({0}, 1, 'P-{0}', '{1}', 'Conta {1}', '{2}', 'ODI {2}', {3}, 'TUC {3}', 'UC {0}', '{4}', '{5}', '{6}', '{7}', {8}, {9}, {10}, {11}, {12}, {13})", _
            id, conta, odi, tuc, forma, d(0), d(1), d(2), quant, quantb, valor, depre, cota, lotacao)
    End Function

    ''' <summary>
    ''' The list Rodar returns must be empty, so a warning such as "nothing found" fails the test
    ''' instead of returning a table; the rows are read from the DataTable bound to the grid of the
    ''' last report opened.
    ''' </summary>
    Private Function Imprimir(ByVal tela As Form, ByVal botao As ToolStripButton) As DataTable
        Assert.Empty(Rodar(Sub()
                               tela.Show()
                               botao.PerformClick()
                           End Sub))
        Return DirectCast(UltimoRelatorio().Grade.DataSource, DataTable)
    End Function

    <Fact>
    Public Sub DeprePisPasepSomaACotaPorContaEOdiDosBensEmServicoDesdeAData()
        ' Expected for conta 1320/odi 10: assets 1 and 2 (form M counts here), 1000+500 = 1500 and
        ' cota 10+5 = 15; asset 3 is one day before 01/05/2004 and asset 4 has quantb equal to
        ' quantidade, so neither is counted; asset 5 alone forms the 1330/20 row with cota 7.
        PrepararEmpresa(51, Bem(1, "1320", "10", 5, "I", "15/06/2005", 1, 0, 1000, 100, 10), _
                            Bem(2, "1320", "10", 5, "M", "01/05/2004", 5, 2, 500, 50, 5), _
                            Bem(3, "1320", "10", 5, "I", "30/04/2004", 1, 0, 9000, 900, 100), _
                            Bem(4, "1320", "10", 5, "I", "10/02/2006", 3, 3, 800, 80, 50), _
                            Bem(5, "1330", "20", 6, "I", "20/08/2010", 1, 0, 200, 20, 7))

        Dim linhas = Imprimir(Telas.frmDeprePisPasep, Telas.frmDeprePisPasep.btImprimir)
        ' The start date is never set by the test, so the form must come up at 01/05/2004 on its
        ' own.
        Assert.Equal("01/05/2004", Telas.frmDeprePisPasep.dtpDataInicial.Text)
        Assert.Equal(2, linhas.Rows.Count)
        Assert.Equal({"1320", "10", "2", "1500", "15"}, {linhas.Rows(0)("conta"), linhas.Rows(0)("odi"), linhas.Rows(0)("bens"), linhas.Rows(0)("valor"), linhas.Rows(0)("cota")}.Select(Function(v) CStr(v)))
        Assert.Equal({"1330", "20", "7"}, {linhas.Rows(1)("conta"), linhas.Rows(1)("odi"), linhas.Rows(1)("cota")}.Select(Function(v) CStr(v)))
        Assert.Contains("03/2011", UltimoRelatorio().TextoRelatorio)

        ' Outra data: os bens imobilizados antes dela ficam de fora.
        Telas.frmDeprePisPasep.dtpDataInicial.Text = "01/01/2006"
        ' From 01/01/2006 assets 1 to 3 are too old and asset 4 still has nothing left in service,
        ' so only the 1330 row is left.
        linhas = Imprimir(Telas.frmDeprePisPasep, Telas.frmDeprePisPasep.btImprimir)
        Assert.Equal(1, linhas.Rows.Count)
        Assert.Equal("1330", linhas.Rows(0)("conta"))
    End Sub

    <Fact>
    Public Sub EquipGeralSomaPorTucOsBensIndividuaisEmServico()
        ' Expected for TUC 5: assets 1 and 2, even with different ODIs; asset 3 has quantb equal
        ' to quantidade and asset 4 is form M, so both stay out: 2 assets, quantity 1+2 = 3, value
        ' 100+300 = 400, depreciation 10+30 = 40.
        PrepararEmpresa(52, Bem(1, "1320", "10", 5, "I", "15/06/2005", 1, 0, 100, 10, 0), _
                            Bem(2, "1320", "11", 5, "I", "15/06/2006", 2, 0, 300, 30, 0), _
                            Bem(3, "1320", "10", 5, "I", "15/06/2007", 1, 1, 999, 99, 0), _
                            Bem(4, "1320", "10", 5, "M", "15/06/2008", 50, 0, 5000, 500, 0), _
                            Bem(5, "1330", "20", 6, "I", "15/06/2009", 1, 0, 50, 5, 0))

        Dim linhas = Imprimir(Telas.frmRelEquipGeral, Telas.frmRelEquipGeral.btImprimir)
        Assert.Equal(2, linhas.Rows.Count)
        ' The whole ItemArray is compared, so the column order and count of the table are fixed:
        ' TUC id, description, assets, quantity, value, depreciation.
        Assert.Equal({"5", "TUC 5", "2", "3", "400", "40"}, linhas.Rows(0).ItemArray.Select(Function(v) CStr(v)))
        Assert.Equal({"6", "TUC 6", "1", "1", "50", "5"}, linhas.Rows(1).ItemArray.Select(Function(v) CStr(v)))
    End Sub

    <Fact>
    Public Sub EquipGerLotRespListaOsBensDaLotacaoComOResponsavel()
        ' Extra SQL strings go in next to the Bem inserts, so the two lotacao rows exist before
        ' the assets point at them through id_lotacao.
        PrepararEmpresa(52, "INSERT INTO lotacao VALUES (1, 'Almoxarifado', 'João'), (2, 'Subestação Norte', 'Ana Souza')", _
                            Bem(1, "1320", "10", 5, "I", "15/06/2005", 1, 0, 100, 10, 0, "2"), _
                            Bem(2, "1320", "10", 5, "I", "15/06/2006", 1, 0, 300, 30, 0, "1"), _
                            Bem(3, "1320", "10", 5, "I", "15/06/2007", 1, 1, 999, 99, 0, "2"))

        ' Lotação 2 holds assets 1 and 3, and asset 3 has nothing left in service, so one row is
        ' expected: P-1 with value 100, joined with the description and the person in charge of
        ' lotação 2.
        Telas.frmRelEquipGerLotResp.txtLotacao.Text = "2"
        Dim linhas = Imprimir(Telas.frmRelEquipGerLotResp, Telas.frmRelEquipGerLotResp.btImprimir)
        Assert.Equal(1, linhas.Rows.Count)
        Assert.Equal({"Subestação Norte", "Ana Souza", "P-1", "100"}, {linhas.Rows(0)("descricaoLotacao"), linhas.Rows(0)("responsavel"), linhas.Rows(0)("patrimonio"), linhas.Rows(0)("valor")}.Select(Function(v) CStr(v)))
    End Sub

End Class
