' Apoio dos testes: prepara empresas no MariaDB desta máquina e responde às janelas modais.
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module Apoio

    ' As instâncias padrão dos formulários do programa (frmLogin, frmPrincipal...).
    Public ReadOnly Property Telas As Global.IMOB2011.My.MyProject.MyForms
        Get
            Return Global.IMOB2011.My.MyProject.Forms
        End Get
    End Property

    Public Const ChaveRegistro As String = "HKEY_CURRENT_USER\Software\Lumen Tecnologia\Imob.NET"

    ' Empresa que a janela frmSelecionarRegional escolhe quando aparece durante Rodar.
    Public EmpresaEscolhida As Integer = 1

    ' Grava a conexão no registro (como frmMySqlConfig faz) e conecta ao banco patrimonio.
    Public Sub ConfigurarConexao()
        mySqlHostName = "localhost" : mySqlPort = "3306" : mySqlUserName = "imob" : mySqlPassWord = "imob"
        mySqlDataBase = "patrimonio"
        My.Computer.Registry.SetValue(ChaveRegistro, "MySqlHostName", mySqlHostName)
        My.Computer.Registry.SetValue(ChaveRegistro, "MySqlPort", mySqlPort)
        My.Computer.Registry.SetValue(ChaveRegistro, "MySqlUserName", mySqlUserName)
        My.Computer.Registry.SetValue(ChaveRegistro, "MySqlPassWord", Crypt(mySqlPassWord))
        Assert.True(Conectar(mySqlHostName, mySqlPort, mySqlDataBase, mySqlUserName, mySqlPassWord))
    End Sub

    ' As empresas que PrepararEmpresa criou e RemoverEmpresas ainda não apagou.
    Private ReadOnly criadas As New List(Of Integer)

    ' Recria patrimonio_<id> pelo esquema do programa (atualizaBancoDeDados), com data de
    ' processamento 01/03/2011, e roda os comandos dados nele. A empresa fica selecionada.
    Public Sub PrepararEmpresa(ByVal id As Integer, ByVal ParamArray comandos() As String)
        ConfigurarConexao()
        If Not criadas.Contains(id) Then criadas.Add(id)
        Dim banco As String = "`patrimonio_" & id & "`"
        Dim mensagens = Rodar(Sub()
                                  Executar("DROP DATABASE IF EXISTS " & banco)
                                  Executar("CREATE DATABASE " & banco)
                                  Executar("USE " & banco)
                                  Executar("INSERT IGNORE INTO `nss`.`empresas` (`id`, `nome`) VALUES (?, ?)", id, "Empresa " & id)
                                  atualizaBancoDeDados()
                                  Executar("INSERT INTO `config` (`data_processamento`) VALUES ('2011-03-01')")
                                  Executar("INSERT INTO `empresa` VALUES (?, '11.111.111/0001-11', '9.9.99.99.99.99')", "Empresa " & id)
                                  For Each comando As String In comandos
                                      Executar(comando)
                                  Next
                              End Sub)
        Assert.Empty(mensagens)
        mySqlDataBase = "patrimonio_" & id
    End Sub

    ' Apaga o banco e a linha em nss.empresas de cada empresa criada, para a lista de empresas do
    ' programa ficar como sql/ a deixou.
    Public Sub RemoverEmpresas()
        ConfigurarConexao()
        Assert.Empty(Rodar(Sub()
                               For Each id As Integer In criadas
                                   Executar("DROP DATABASE IF EXISTS `patrimonio_" & id & "`")
                                   Executar("DELETE FROM `nss`.`empresas` WHERE `id` = ?", id)
                               Next
                           End Sub))
        criadas.Clear()
    End Sub

    ' Um valor lido do banco atual.
    Public Function Ler(ByVal sql As String, ByVal ParamArray valores() As Object) As Object
        Dim rs As New ADODB.Recordset
        Assert.True(Consultar(sql, rs, valores))
        If rs.EOF Then Return Nothing
        Return rs.Fields(0).Value
    End Function

    ' Roda a ação respondendo às janelas modais que ela abrir: cada MsgBox tem o texto guardado e
    ' recebe "resposta"; frmSelecionarRegional escolhe EmpresaEscolhida. Devolve os textos.
    Public Function Rodar(ByVal acao As Action, Optional ByVal resposta As DialogResult = DialogResult.OK) As List(Of String)
        Dim mensagens As New List(Of String)
        Dim relogio As New Timer With {.Interval = 50}
        AddHandler relogio.Tick, Sub()
                                     For Each janela As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                         If TypeOf janela Is frmSelecionarRegional AndAlso janela.Modal Then
                                             Dim selecao = DirectCast(janela, frmSelecionarRegional)
                                             selecao.lstEmpresas.SelectedValue = EmpresaEscolhida
                                             selecao.btSelecionar.PerformClick()
                                         ElseIf janela.GetType().Name = "MessageBoxForm" AndAlso janela.Visible Then
                                             mensagens.Add(TextoDaMensagem(janela))
                                             janela.DialogResult = resposta
                                         End If
                                     Next
                                 End Sub
        relogio.Start()
        Try
            acao()
        Finally
            relogio.Stop()
            relogio.Dispose()
        End Try
        Return mensagens
    End Function

    Private Function TextoDaMensagem(ByVal janela As Form) As String
        For Each campo As FieldInfo In janela.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic)
            If campo.FieldType Is GetType(String) AndAlso campo.Name.ToLower.Contains("text") Then
                Return CStr(campo.GetValue(janela))
            End If
        Next
        Return janela.Text
    End Function

    ' O relatório que a última janela frmRelatorio aberta mostra (texto e linhas).
    Public Function UltimoRelatorio() As CrystalDecisions.Windows.Forms.CrystalReportViewer
        Dim janela = Application.OpenForms.OfType(Of frmRelatorio)().LastOrDefault()
        Assert.NotNull(janela)
        Return janela.crvRelatorio
    End Function

    ' Fecha todas as janelas abertas, para o próximo teste começar limpo.
    Public Sub FecharJanelas()
        For Each janela As Form In Application.OpenForms.Cast(Of Form)().ToList()
            janela.Dispose()
        Next
    End Sub

End Module
