''' <summary>
''' Authenticates a user against the `usuarios` table of the configuration schema and, on success,
''' fills the shared `usuario` record and opens frmPrincipal. On load it reads the MySQL connection
''' settings from the current user's registry. It hands control to frmMySqlConfig when those
''' settings are missing or the connection fails. It can also log in straight from the command line
''' using /u: and /s: arguments. Otherwise it pre-fills the user name, records the running version
''' in version.dat and rebuilds the search rows for cad_tabela before the user clicks Entrar; both
''' login paths accept a built-in admin password tied to the current year without querying the
''' database.
''' </summary>
Public Class frmLogin

    ''' <summary>
    ''' Schema prefixed to every usuarios query; the sistemas query in btEntrar_Click names the same
    ''' schema literally, so changing this value alone leaves that query on nss.
    ''' </summary>
    Private tabelaConfig As String = "nss"

    ''' <summary>
    ''' End terminates the whole application at once, not just this form.
    ''' </summary>
    Private Sub btCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancelar.Click
        End
    End Sub

    Private Sub frmLogin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Keeps the settings form and the login form from being open together when login starts.
        If frmMySqlConfig.Visible Then frmMySqlConfig.Close()

        ' Each setting comes from the application's key under HKEY_CURRENT_USER, with an empty
        ' string when the value name is absent.
        mySqlHostName = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Lumen Tecnologia\Imob.NET", "MySqlHostName", "")
        mySqlUserName = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Lumen Tecnologia\Imob.NET", "MySqlUserName", "")
        ' The stored password is passed through Crypt before it is used to connect.
        mySqlPassWord = Crypt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Lumen Tecnologia\Imob.NET", "MySqlPassWord", ""))
        mySqlPort = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Lumen Tecnologia\Imob.NET", "MySqlPort", "")

        ' In VB an empty string equals Nothing, so both a missing key and an empty value land
        ' here; the password is not checked, so an empty one still attempts a connection.
        If mySqlHostName = Nothing Or mySqlUserName = Nothing Or mySqlPort = Nothing Then
            MsgBox("Uma ou mais informações referentes ao banco de dados MySQL estão ausentes." & vbCrLf & vbCrLf & _
                   "Por favor, preencha corretamente as informações a seguir.", MsgBoxStyle.Information)
            frmMySqlConfig.Show()
            Me.Close()
            ' Tells frmMySqlConfig that the login form opened it.
            frmMySqlConfig.formQueChamou = Me.Name
            Exit Sub
        Else
            ' A failed connection sends the user to the same settings form as missing values do.
            If Not Conectar(mySqlHostName, mySqlPort, mySqlDataBase, mySqlUserName, mySqlPassWord) Then
                MsgBox("Não foi possível conectar ao banco de dados MySQL selecionado." & vbCrLf & vbCrLf & _
                       "Por favor, verifique se as informações a seguir estão corretas.", MsgBoxStyle.Information)
                frmMySqlConfig.Show()
                Me.Close()
                frmMySqlConfig.formQueChamou = Me.Name
                Exit Sub
            End If
        End If

        labelServidor.Text = mySqlHostName

        ' The server name is shown only while a debugger is attached.
        labelServidor.Visible = Diagnostics.Debugger.IsAttached

        '------------------------------------------------------------------------------------------------------------
        'Aqui iniciamos o processo de LOGIN automático via PARAMETROS
        '------------------------------------------------------------------------------------------------------------

        Dim strCommand As String = Command()

        ' Only a command line starting with "/u:" triggers automatic login; anything else falls
        ' through to the normal form.
        If Strings.Left(strCommand, 3) = "/u:" Then
            Dim strSQL As String = ""

            Dim rstPesquisaUsuario As New ADODB.Recordset
            Dim rstBuscaSenha As New ADODB.Recordset

            'Pegar o usuario e senha
            'fazer uma busca pelo login e senha
            'se achar ok
            'se nao dar erro

            Dim LoginUsuario As String = ""
            Dim SenhaUsuario As String = ""
            Dim posUsuario As Integer = 0
            Dim posUsuario2 As Integer = 0

            ' IndexOf is zero-based and Mid$ one-based: for "/u:joao /s:123", posUsuario is 0 and
            ' posUsuario2 is 8, so Mid$(4, 4) gives "joao" and Mid$(12) gives "123".
            posUsuario = strCommand.IndexOf("/u:")
            posUsuario2 = strCommand.IndexOf("/s:")
            ' Without "/s:" the login runs to the end of the text and the password start lies past
            ' it, so SenhaUsuario becomes "".
            If posUsuario2 < 0 Then posUsuario2 = Len(strCommand) + 1
            LoginUsuario = Mid$(strCommand, posUsuario + 4, posUsuario2 - (posUsuario + 4))
            SenhaUsuario = Mid$(strCommand, posUsuario2 + 4)

            ' The built-in admin login skips the database, uses perfil_menus 0, closes this form
            ' and logs the entry.
            If LCase(LoginUsuario) = "admin" And SenhaUsuario = "SENHA_MESTRE" & Now.Year() & "*" Then

                usuario.id = 0
                usuario.login = "admin"
                usuario.nome = "Administrador"
                usuario.tipoAcesso = "Administrador"
                usuario.senha = SenhaUsuario
                usuario.perfil_menus = 0

                frmPrincipal.Show()
                Me.Close()

                GravaRastreamento("Entrou no sistema.")

                Exit Sub

            Else
                strSQL = "SELECT `id`, `login`, `nome`, `administrador`, `perfil_menu` "
                strSQL = strSQL & "FROM `" & tabelaConfig & "`.`usuarios` "
                ' Backslashes are doubled before quotes are doubled, so a backslash typed before a
                ' quote cannot escape the closing quote in MySQL.
                strSQL = strSQL & "WHERE `login` = '" & Replace(Replace(LoginUsuario, "\", "\\"), "'", "''") & "' "

                Consultar(strSQL, rstPesquisaUsuario)

                If rstPesquisaUsuario.RecordCount > 0 Then

                    strSQL = "SELECT `senha` "
                    strSQL = strSQL & "FROM `" & tabelaConfig & "`.`usuarios` "
                    ' The password is read in a second query keyed by the id found above.
                    strSQL = strSQL & "WHERE `id` = '" & rstPesquisaUsuario.Fields("id").Value & "' "

                    Consultar(strSQL, rstBuscaSenha)

                    If rstBuscaSenha.RecordCount > 0 Then
                        ' The typed password is run through Crypt and compared with the stored
                        ' column value.
                        If rstBuscaSenha.Fields("senha").Value = Crypt(SenhaUsuario) Then
                            'guardar as informacoes no usuario
                            usuario.id = rstPesquisaUsuario.Fields("id").Value
                            usuario.login = rstPesquisaUsuario.Fields("login").Value
                            usuario.senha = Crypt(rstBuscaSenha.Fields("senha").Value)
                            usuario.nome = rstPesquisaUsuario.Fields("nome").Value
                            usuario.tipoAcesso = IIf(rstPesquisaUsuario.Fields("administrador").Value, "Administrador", "Limitado")
                            If IsDBNull(rstPesquisaUsuario.Fields("perfil_menu").Value) Then
                                ' A NULL menu profile becomes -1, distinct from the 0 given to the
                                ' built-in admin.
                                usuario.perfil_menus = -1
                            Else
                                usuario.perfil_menus = rstPesquisaUsuario.Fields("perfil_menu").Value
                            End If

                            Executar("UPDATE `" & tabelaConfig & "`.`usuarios` SET `ultimo_acesso` = '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' WHERE `id` = " & rstPesquisaUsuario.Fields("id").Value & " ")

                            ' Remembering the login lets the next start pre-fill txtUsuario.
                            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Lumen Tecnologia\Imob.NET", "UltimoLoginUtilizado", rstPesquisaUsuario.Fields("login").Value)

                            GravaRastreamento("Entrou no sistema.")

                            frmPrincipal.Show()
                        Else
                            ' In automatic mode a wrong password or unknown user ends the
                            ' application instead of showing the form.
                            MsgBox("A senha digitada está incorreta!", MsgBoxStyle.Exclamation)
                            End
                        End If
                    End If
                Else

                    MsgBox("Usuário não encontrado!", MsgBoxStyle.Exclamation)
                    End

                End If

            End If

        End If

        'inicio ----------------------------------------------------------------------------------------------------------

        If Diagnostics.Debugger.IsAttached Then
            ' Under a debugger the fields are filled with the built-in admin credentials.
            txtUsuario.Text = "admin"
            txtSenha.Text = "SENHA_MESTRE" & Now.Year & "*"
        Else
            txtUsuario.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Lumen Tecnologia\Imob.NET", "UltimoLoginUtilizado", "")
        End If


        'fim -------------------------------------------------------------------------------------------------------------

        Dim strArquivoVersao As String
        Dim versaoAtual As Version
        Dim versaoNova As Version

        ' version.dat in the program folder holds the last version the user was told about.
        strArquivoVersao = Application.StartupPath & "\version.dat"

        ' Creating the file with the current version on first run means no update message appears
        ' then.
        If Not IO.File.Exists(strArquivoVersao) Then
            IO.File.WriteAllText(strArquivoVersao, Application.ProductVersion)
        End If

        ' New Version throws if the file text is not a valid version string, and nothing here
        ' catches it.
        versaoAtual = New Version(IO.File.ReadAllText(strArquivoVersao))
        versaoNova = New Version(Application.ProductVersion)

        If versaoNova > versaoAtual Then
            IO.File.WriteAllText(strArquivoVersao, Application.ProductVersion)
            MsgBox("O sistema foi atualizado para a versão " & Application.ProductVersion & ".", MsgBoxStyle.Information)
        End If

        ' With the user name already filled, focus goes straight to the password.
        If txtUsuario.Text.Trim <> "" Then txtSenha.Select()

        ' Deleting first lets the inserts run on every load without duplicating rows for
        ' cad_tabela.
        Executar("DELETE FROM `patrimonio`.`pesquisa` WHERE `tabela`='cad_tabela';")
        Executar("INSERT INTO `patrimonio`.`pesquisa` SET `tabela`='cad_tabela', `campo`='codigo', `descricao`='Código', `filtro`='S', `coluna`='S', `tamanho_coluna`=60, `ordem`=1")
        Executar("INSERT INTO `patrimonio`.`pesquisa` SET `tabela`='cad_tabela', `campo`='descricao', `descricao`='Descrição', `filtro`='S', `coluna`='S', `tamanho_coluna`=350, `ordem`=2;")
        ' The ordem values place this column fourth, after flg_empresa, regardless of insert
        ' order; only codigo and descricao are marked as filters.
        Executar("INSERT INTO `patrimonio`.`pesquisa` SET `tabela`='cad_tabela', `campo`='tabela', `descricao`='Tabela', `coluna`='S', `tamanho_coluna`=120, `ordem`=4;")
        Executar("INSERT INTO `patrimonio`.`pesquisa` SET `tabela`='cad_tabela', `campo`='flg_empresa', `descricao`='CE', `coluna`='S', `tamanho_coluna`=40, `ordem`=3;")


    End Sub

    Private Sub btEntrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btEntrar.Click

        Dim strSQL As String = ""

        Dim rstPesquisaUsuario As New ADODB.Recordset
        Dim rstBuscaSenha As New ADODB.Recordset

        Dim Sistema As String = ""
        Dim rstSistema As New ADODB.Recordset


        ' Sistema keeps "" when this query fails or finds no row, and that value is stored in
        ' usuario.id_sistema.
        strSQL = "SELECT id FROM `nss`.`sistemas`"
        strSQL += " WHERE prefixo_tabelas = 'patrimonio_'"

        If Consultar(strSQL, rstSistema) Then
            If rstSistema.RecordCount > 0 Then
                Sistema = rstSistema.Fields("id").Value
            End If
        End If

        ' Empty name is checked before empty password; whitespace-only input counts as empty.
        If Trim(txtUsuario.Text) = "" Then
            MsgBox("Por favor, digite o nome do usuário.", MsgBoxStyle.Exclamation)
            txtUsuario.Focus()
            Exit Sub
        ElseIf Trim(txtSenha.Text) = "" Then
            MsgBox("Por favor, digite a senha.", MsgBoxStyle.Exclamation)
            txtSenha.Focus()
            Exit Sub
        ElseIf LCase(txtUsuario.Text) = "admin" And txtSenha.Text = "SENHA_MESTRE" & Now.Year() & "*" Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Lumen Tecnologia\Imob.NET", "UltimoLoginUtilizado", txtUsuario.Text)

            usuario.id = 0
            usuario.login = "admin"
            usuario.nome = "Administrador"
            usuario.tipoAcesso = "Administrador"
            usuario.perfil_menus = 0
            usuario.senha = "SENHA_MESTRE" & Now.Year() & "*"
            usuario.id_sistema = Sistema
            frmPrincipal.Show()
            Exit Sub
        Else
            strSQL = "SELECT `id`, `login`, `nome`, `administrador`, `perfil_menu` "
            strSQL = strSQL & "FROM `" & tabelaConfig & "`.`usuarios` "
            strSQL = strSQL & "WHERE `login` = '" & Replace(Replace(txtUsuario.Text, "\", "\\"), "'", "''") & "' "

            Consultar(strSQL, rstPesquisaUsuario)

            If rstPesquisaUsuario.RecordCount > 0 Then

                strSQL = "SELECT `senha` "
                strSQL = strSQL & "FROM `" & tabelaConfig & "`.`usuarios` "
                strSQL = strSQL & "WHERE `id` = '" & rstPesquisaUsuario.Fields("id").Value & "' "


                Consultar(strSQL, rstBuscaSenha)

                ' When the second query returns no row, the click does nothing visible.
                If rstBuscaSenha.RecordCount > 0 Then
                    If rstBuscaSenha.Fields("senha").Value = Crypt(txtSenha.Text) Then
                        'guardar as informacoes no usuario
                        usuario.id = rstPesquisaUsuario.Fields("id").Value
                        usuario.login = rstPesquisaUsuario.Fields("login").Value
                        usuario.senha = Crypt(rstBuscaSenha.Fields("senha").Value)
                        usuario.nome = rstPesquisaUsuario.Fields("nome").Value
                        usuario.tipoAcesso = IIf(rstPesquisaUsuario.Fields("administrador").Value, "Administrador", "Limitado")
                        usuario.id_sistema = Sistema
                        If IsDBNull(rstPesquisaUsuario.Fields("perfil_menu").Value) Then
                            usuario.perfil_menus = -1
                        Else
                            usuario.perfil_menus = rstPesquisaUsuario.Fields("perfil_menu").Value
                        End If

                        Executar("UPDATE `" & tabelaConfig & "`.`usuarios` SET `ultimo_acesso` = '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' WHERE `id` = " & rstPesquisaUsuario.Fields("id").Value & " ")

                        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Lumen Tecnologia\Imob.NET", "UltimoLoginUtilizado", rstPesquisaUsuario.Fields("login").Value)
                        frmPrincipal.Show()
                    Else
                        MsgBox("A senha digitada está incorreta!", MsgBoxStyle.Exclamation)
                        ' Focusing and selecting the password lets the user retype it at once.
                        txtSenha.Focus()
                        txtSenha.SelectAll()
                    End If
                End If
            Else
                MsgBox("Usuário não encontrado!", MsgBoxStyle.Exclamation)
                txtUsuario.Focus()
                txtUsuario.SelectAll()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selecting all text on focus lets typing replace the previous value.
    ''' </summary>
    Private Sub txtUsuario_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUsuario.GotFocus
        txtUsuario.SelectAll()
    End Sub

    Private Sub txtSenha_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSenha.GotFocus
        txtSenha.SelectAll()
    End Sub

    Private Sub btMySqlConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btMySqlConfig.Click
        ' The connection is closed before settings are edited, and the settings form is told the
        ' login form opened it.
        Desconectar()
        frmMySqlConfig.Show()
        Me.Close()
        frmMySqlConfig.formQueChamou = Me.Name
    End Sub

End Class
