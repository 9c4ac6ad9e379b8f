' Início do programa: conexão, login, perfis de menu e troca de empresa.
Public Class InicioTests
    Implements IDisposable

    ' A usuária maria, que a classe cria, e o último id de nss.rastreamento antes dos seus logins.
    Private ReadOnly idMaria As Integer
    ''' <summary>
    ''' Holds the highest nss.rastreamento id before the tests run. Dispose and
    ''' LoginPelaLinhaDeComando only look at rows above it.
    ''' </summary>
    Private ReadOnly ultimoRastreamento As Integer

    Public Sub New()
        ' Company 22 opens in April for the company-switch test. Company 21 is prepared last,
        ' which leaves mySqlDataBase at patrimonio_21.
        PrepararEmpresa(22, "UPDATE `config` SET `data_processamento` = '2011-04-01'")
        PrepararEmpresa(21)
        ' Any company selection window that opens during Rodar will pick 21.
        EmpresaEscolhida = 21
        Assert.Empty(Rodar(Sub()
                               ' Removes any maria left by an earlier run, along with menu
                               ' profiles 5 and 6. She is then recreated with profile 5 and a
                               ' Crypt-encoded password.
                               Executar("DELETE FROM `nss`.`usuarios` WHERE `login` = 'maria'")
                               Executar("DELETE FROM `nss`.`permissao_menu_det` WHERE `id_permissao` IN (5, 6)")
                               Executar("INSERT INTO `nss`.`usuarios` (`login`, `nome`, `senha`, `administrador`, `perfil_menu`) VALUES ('maria', 'Maria Silva', ?, 0, 5)", Crypt("s3nh@"))
                           End Sub))
        ' Read on the same connection right after the insert, LAST_INSERT_ID gives maria's new id.
        idMaria = CInt(Ler("SELECT LAST_INSERT_ID()"))
        ' COALESCE makes an empty table yield 0.
        ultimoRastreamento = CInt(Ler("SELECT COALESCE(MAX(`id`), 0) FROM `nss`.`rastreamento`"))
    End Sub

    ' Apaga o que a classe gravou em nss: a usuária maria, os perfis de menu 5 e 6 e as linhas de
    ' rastreamento dos seus logins (da maria e do admin, id 0).
    Public Sub Dispose() Implements IDisposable.Dispose
        FecharJanelas()
        RemoverEmpresas()
        Assert.Empty(Rodar(Sub()
                               ' Only rows newer than the baseline that belong to admin (0) or
                               ' maria are removed.
                               Executar("DELETE FROM `nss`.`rastreamento` WHERE `id` > ? AND `id_usuario` IN (0, ?)", ultimoRastreamento, idMaria)
                               Executar("DELETE FROM `nss`.`usuarios` WHERE `id` = ?", idMaria)
                               Executar("DELETE FROM `nss`.`permissao_menu_det` WHERE `id_permissao` IN (5, 6)")
                           End Sub))
    End Sub

    ''' <summary>
    ''' Fills in and submits the login form, then returns the MsgBox texts shown meanwhile.
    ''' </summary>
    Private Function Entrar(ByVal login As String, ByVal senha As String) As List(Of String)
        Return Rodar(Sub()
                         Telas.frmLogin.Show()
                         Telas.frmLogin.txtUsuario.Text = login
                         Telas.frmLogin.txtSenha.Text = senha
                         Telas.frmLogin.btEntrar.PerformClick()
                     End Sub)
    End Function

    <Fact>
    Public Sub LoginDigitadoAbreAJanelaPrincipalComABarraDeStatus()
        Assert.Empty(Entrar("maria", "s3nh@"))

        Assert.True(Telas.frmPrincipal.Visible)
        Assert.Equal("localhost", Telas.frmPrincipal.labelHostname.Text)
        Assert.Equal("Maria Silva", Telas.frmPrincipal.labelUsername.Text)
        Assert.Equal("Empresa 21", Telas.frmPrincipal.labelNomeEmpresa.Text)
        ' The open month comes from company 21's data_processamento of 2011-03-01.
        Assert.Equal("03/2011", Telas.frmPrincipal.lblMesAnoAberto.Text)
        Assert.Equal("patrimonio_21", Ler("SELECT DATABASE()"))
    End Sub

    <Fact>
    Public Sub LoginComSenhaErradaOuSemUsuarioFicaNoLogin()
        Assert.Equal({"A senha digitada está incorreta!"}, Entrar("maria", "errada"))
        ' A user name made only of spaces counts as blank.
        Assert.Equal({"Por favor, digite o nome do usuário."}, Entrar("  ", "s3nh@"))
        Assert.Equal({"Usuário não encontrado!"}, Entrar("ninguem", "x"))
        Assert.True(Telas.frmLogin.Visible)
        ' None of the three attempts opens the main window.
        Assert.False(Application.OpenForms.OfType(Of frmPrincipal)().Any())
    End Sub

    <Fact>
    Public Sub PerfilDeMenuEscondeOsItensNomeados()
        ' Profile 5 is maria's, and the ucTotDepre entry under profile 6 must not affect her.
        Rodar(Sub()
                  Executar("INSERT INTO `nss`.`permissao_menu_det` (`id_permissao`, `name`, `habilitado`) VALUES (5, 'MensaisToolStripMenuItem', 0), (5, 'bensMassaToolStripMenuItem', 0), (6, 'ucTotDepre', 0)")
              End Sub)
        Entrar("maria", "s3nh@")

        Assert.False(Telas.frmPrincipal.MensaisToolStripMenuItem.Enabled)
        Assert.False(Telas.frmPrincipal.bensMassaToolStripMenuItem.Enabled)
        Assert.True(Telas.frmPrincipal.ucTotDepre.Enabled)
        ' Menu items absent from the profile stay enabled.
        Assert.True(Telas.frmPrincipal.menuBensIndividuais.Enabled)
    End Sub

    <Fact>
    Public Sub TrocarEmpresaMudaOBancoEAEmpresaEOMesDaBarraDeStatus()
        ' The admin password is built from the current year.
        Entrar("admin", "SENHA_MESTRE" & Now.Year & "*")
        Assert.Equal("Administrador", Telas.frmPrincipal.labelUsername.Text)
        Assert.Equal("03/2011", Telas.frmPrincipal.lblMesAnoAberto.Text)

        Telas.frmPrincipal.TrocarEmpresaToolStripMenuItem.PerformClick()
        ' Here the selection window is driven directly, choosing 22 instead of EmpresaEscolhida.
        Telas.frmSelecionarRegional.lstEmpresas.SelectedValue = 22
        Telas.frmSelecionarRegional.btSelecionar.PerformClick()

        Assert.Equal("Empresa 22", Telas.frmPrincipal.labelNomeEmpresa.Text)
        ' The value 04/2011 comes from the processing date the constructor set for company 22.
        Assert.Equal("04/2011", Telas.frmPrincipal.lblMesAnoAberto.Text)
        Assert.Equal("patrimonio_22", Ler("SELECT DATABASE()"))
    End Sub

    <Fact>
    Public Sub ConexaoQueFalhaAoSalvarMantemAConexaoAtual()
        Entrar("admin", "SENHA_MESTRE" & Now.Year & "*")
        Dim banco As Object = Nothing
        Dim mensagens = Rodar(Sub()
                                  Telas.frmPrincipal.ConexãoDoBancoDeDadosToolStripMenuItem.PerformClick()
                                  ' Port 3399 instead of 3306 makes the save fail to connect.
                                  Telas.frmMySqlConfig.txtPorta.Text = "3399"
                                  Telas.frmMySqlConfig.btSalvar.PerformClick()
                                  Telas.frmMySqlConfig.btCancelar.PerformClick()
                                  banco = Ler("SELECT DATABASE()")
                              End Sub)

        Assert.Equal({"Não foi possível conectar ao banco de dados MySQL com as informações digitadas."}, mensagens)
        ' After the failure and Cancel, the session stays on patrimonio_21.
        Assert.Equal("patrimonio_21", banco)
    End Sub

    <Fact>
    Public Sub ConfiguracaoGravaORegistroELoginConectaComEla()
        ' The host is blanked first, so the later check proves that saving wrote it.
        My.Computer.Registry.SetValue(ChaveRegistro, "MySqlHostName", "")
        Rodar(Sub()
                  Telas.frmMySqlConfig.formQueChamou = "frmLogin"
                  Telas.frmMySqlConfig.Show()
                  Telas.frmMySqlConfig.txtHost.Text = "localhost"
                  Telas.frmMySqlConfig.txtPorta.Text = "3306"
                  Telas.frmMySqlConfig.txtUsuario.Text = "imob"
                  Telas.frmMySqlConfig.txtSenha.Text = "imob"
                  Telas.frmMySqlConfig.btSalvar.PerformClick()
              End Sub)

        Assert.Equal("localhost", My.Computer.Registry.GetValue(ChaveRegistro, "MySqlHostName", ""))
        Assert.Equal("3306", My.Computer.Registry.GetValue(ChaveRegistro, "MySqlPort", ""))
        Assert.Equal("imob", My.Computer.Registry.GetValue(ChaveRegistro, "MySqlUserName", ""))
        ' The password is stored Crypt-encoded, not as typed.
        Assert.Equal(Crypt("imob"), My.Computer.Registry.GetValue(ChaveRegistro, "MySqlPassWord", ""))
        Assert.True(Telas.frmLogin.Visible)
        ' With formQueChamou set to frmLogin, saving returns to the login form, which shows the
        ' new host.
        Assert.Equal("localhost", Telas.frmLogin.labelServidor.Text)
    End Sub

    ' Abre o programa com /u: e /s: e espera a linha de rastreamento do login; para o admin,
    ' que só grava depois de escolher a empresa, responde a janela de empresas com Enter.
    Private Function LoginPelaLinhaDeComando(ByVal argumentos As String, ByVal idUsuario As Integer) As Boolean
        Dim programa As New Process
        ' The built executable runs under mono in a separate process, so its logins can only be
        ' seen through nss.rastreamento.
        programa.StartInfo = New ProcessStartInfo("mono", """" & IO.Path.Combine(caminhoRel, "IMOB2011.exe") & """ " & argumentos) With {.UseShellExecute = False}
        programa.Start()
        Try
            ' Polls every 500 ms for up to 60 tries, about 30 seconds in all.
            For tentativa As Integer = 1 To 60
                Threading.Thread.Sleep(500)
                If CInt(Ler("SELECT COUNT(*) FROM `nss`.`rastreamento` WHERE `id` > ? AND `id_usuario` = ? AND `descricao` = 'Entrou no sistema.'", ultimoRastreamento, idUsuario)) > 0 Then Return True
                ' xdotool focuses the Selecionar Empresa window and sends Return, running hidden
                ' and waiting up to 5 seconds.
                If idUsuario = 0 Then Shell("xdotool search --name ""Selecionar Empresa"" windowfocus --sync key Return", AppWinStyle.Hide, True, 5000)
            Next
            Return False
        Finally
            ' The program is killed whether or not the login row appeared.
            programa.Kill()
        End Try
    End Function

    <Fact>
    Public Sub LoginPelaLinhaDeComandoParaUsuarioEAdmin()
        Assert.True(LoginPelaLinhaDeComando("/u:maria /s:s3nh@", idMaria))
        Assert.NotNull(Ler("SELECT `ultimo_acesso` FROM `nss`.`usuarios` WHERE `id` = ?", idMaria))
        ' The command-line login records maria as the last login in the registry.
        Assert.Equal("maria", My.Computer.Registry.GetValue(ChaveRegistro, "UltimoLoginUtilizado", ""))
        Assert.True(LoginPelaLinhaDeComando("/u:admin /s:SENHA_MESTRE" & Now.Year & "*", 0))
    End Sub

End Class
