''' <summary>
''' Holds the state the whole program shares: the logged-in user, the MySQL connection settings, the
''' current database name and one ADODB connection that every query and command goes through.
''' Consultar and Executar build a parameterized command on that connection, report failures to the
''' user themselves and return only a Boolean. getConfig reads single values from the current
''' database, and the active month and year are cut out of its data_processamento date.
''' MostrarRelatorio is the common end of the report forms, and the remaining routines run the
''' bundled schema script and ClickOnce updates.
''' </summary>
Public Module modPrincipal

    Public Structure DadosUsuario
        Public id As Integer
        Public login As String
        Public nome As String
        Public tipoAcesso As String
        Public senha As String
        Public perfil_menus As Integer
        Public id_sistema As String
    End Structure

    Public usuario As DadosUsuario

    Public mySqlHostName As String = ""
    Public mySqlPort As String = ""
    Public mySqlUserName As String = ""
    Public mySqlPassWord As String = ""
    ''' <summary>
    ''' Starts as the base database. frmSelecionarRegional switches it to patrimonio_&lt;id&gt; and
    ''' will not close while it is still patrimonio.
    ''' </summary>
    Public mySqlDataBase As String = "patrimonio"

    ' Pasta do programa; guarda rel\ e sql\.
    Public caminhoRel As String = IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location)

    ''' <summary>
    ''' The single connection that every command from NovoComando runs on; Conectar replaces it.
    ''' </summary>
    Public conexao As New ADODB.Connection

    Public Function Conectar(ByVal host As String, ByVal port As String, ByVal banco As String, ByVal usuario As String, ByVal senha As String) As Boolean
        Try
            ' A conexão atual só é trocada quando a nova abre.
            Dim nova As New ADODB.Connection
            ' If opening fails, the exception is caught and the previous connection stays in place
            ' and open.
            nova.Open("Server=" & host & ";Port=" & port & ";Database=" & banco & ";Uid=" & usuario & ";Pwd=" & senha & ";CharSet=utf8mb4;")
            Desconectar()
            conexao = nova
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Sub Desconectar()
        ' 1 is the ADO open state, so an already closed connection is left alone.
        If conexao.State = 1 Then conexao.Close()
    End Sub

    ' Os valores entram nos "?" do SQL, na ordem em que vêm.
    Private Function NovoComando(ByVal sql As String, ByVal valores() As Object) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = conexao
        cmd.CommandText = sql
        For Each valor As Object In valores
            ' Only the value is given. The order of valores must match the order of the '?' marks,
            ' and an empty array adds no parameters.
            cmd.Parameters.Append(cmd.CreateParameter(, , , , valor))
        Next
        Return cmd
    End Function

    Public Function Consultar(ByVal sql As String, ByRef rs As ADODB.Recordset, ByVal ParamArray valores() As Object) As Boolean
        Try
            ' rs is ByRef, so a Nothing passed in is replaced and the caller receives the new
            ' recordset.
            If rs Is Nothing Then rs = New ADODB.Recordset
            ' On success the recordset stays open, and the caller closes it.
            rs.Open(NovoComando(sql, valores))
            Return True
        Catch ex As Exception
            MsgBox("Erro ao consultar o banco de dados:" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Atenção")
            Return False
        End Try
    End Function

    Public Function Executar(ByVal sql As String, ByVal ParamArray valores() As Object) As Boolean
        Try
            NovoComando(sql, valores).Execute()
            Return True
        Catch ex As Exception
            MsgBox("Erro ao executar o comando no banco de dados:" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Atenção")
            Return False
        End Try
    End Function

    ' Simétrica: Crypt(Crypt(s)) = s.
    Public Function Crypt(ByVal texto As String) As String
        Dim resultado As String = ""
        For i As Integer = 1 To Len(texto)
            ' The key cycles from 1 to 7 by position. For example, 'AB' gives 65 xor 1 = 64 and 66
            ' xor 2 = 64, which is '@@'.
            resultado &= ChrW(AscW(Mid(texto, i, 1)) Xor (((i - 1) Mod 7) + 1))
        Next
        Return resultado
    End Function

    Public Sub GravaRastreamento(ByVal descricao As String)
        ' An empty id_sistema is stored as NULL.
        Executar("INSERT INTO `nss`.`rastreamento` (`id_usuario`, `id_sistema`, `data_hora`, `descricao`) VALUES (?, ?, ?, ?)", _
                 usuario.id, IIf(usuario.id_sistema = "", Nothing, usuario.id_sistema), Now, descricao)
    End Sub

    ' "tabela.campo" lê a coluna dessa tabela; um nome só lê a coluna da linha de config.
    Public Function getConfig(ByVal campo As String) As String
        Dim rs As New ADODB.Recordset
        Dim tabela As String = "config"
        Dim partes() As String = campo.Split("."c)

        ' Any other number of parts leaves the whole text as the column name, read from config.
        If partes.Length = 2 Then
            tabela = partes(0)
            campo = partes(1)
        End If

        getConfig = ""
        If Consultar("SELECT `" & campo & "` FROM `" & tabela & "` LIMIT 1", rs) Then
            If Not rs.EOF AndAlso Not IsDBNull(rs.Fields(0).Value) Then
                ' Dates come back as dd/MM/yyyy, the layout getMesAtivo and getAnoAtivo cut from.
                ' No row, a NULL or a failed query gives ''.
                If TypeOf rs.Fields(0).Value Is Date Then
                    getConfig = Format(rs.Fields(0).Value, "dd/MM/yyyy")
                Else
                    getConfig = rs.Fields(0).Value.ToString
                End If
            End If
            rs.Close()
        End If
    End Function

    Public Function getMesAtivo() As String
        ' Characters 4 and 5 of dd/MM/yyyy hold the two-digit month. The result is '' when the
        ' date is empty.
        Return Mid(getConfig("data_processamento"), 4, 2)
    End Function

    Public Function getAnoAtivo() As String
        Return Mid(getConfig("data_processamento"), 7, 4)
    End Function

    ' Fonte do sub-relatório de cabeçalho repCabecPadrao.rpt.
    Public Function getCabecalhoRelatorio(ByVal texto1 As String, ByVal texto2 As String) As ADODB.Recordset
        Dim rs As New ADODB.Recordset
        ' The two texts come back as columns beside the company name and CNPJ; MostrarRelatorio
        ' passes '' for both.
        Consultar("SELECT `nome`, `cnpj`, ? AS `texto1`, ? AS `texto2` FROM `empresa` LIMIT 1", rs, texto1, texto2)
        Return rs
    End Function

    ' Fim comum dos relatórios novos: com linhas, o .rpt recebe os dados, o cabeçalho padrão e
    ' os parâmetros e abre num frmRelatorio sobre o formulário; sem linhas, avisa.
    Public Sub MostrarRelatorio(ByVal dono As Form, ByVal dados As Object, ByVal linhas As Integer, ByVal arquivo As String, _
                                ByVal titulo As String, ByVal rotulo As String, ByVal descricao As String)
        If linhas = 0 Then
            MsgBox("Nenhum resultado encontrado", MsgBoxStyle.Information, "Atenção")
            Exit Sub
        End If

        Dim cryRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        cryRpt.Load(caminhoRel & "\rel\" & arquivo)
        cryRpt.SetDataSource(dados)
        ' Every .rpt given here needs a repCabecPadrao.rpt subreport and the pTitulo, pLabel and
        ' pDescricao parameters.
        cryRpt.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("", ""))
        cryRpt.SetParameterValue("pTitulo", titulo)
        cryRpt.SetParameterValue("pLabel", rotulo)
        cryRpt.SetParameterValue("pDescricao", descricao)

        Dim frmView As New frmRelatorio
        frmView.cryRpt = cryRpt
        frmView.Show(dono)
    End Sub

    Public Function FormatarData(ByVal data As useDateTimePicker, ByVal tipo As Integer) As String
        Return Format(data.Value, "dd/MM/yyyy")
    End Function

    ' Completa com zeros à esquerda até o tamanho da máscara: 5 com "##" dá "05".
    Public Function Formatar(ByVal valor As Object, ByVal mascara As String, ByVal completarZeros As Boolean) As String
        Formatar = CStr(valor).Trim
        ' PadLeft never cuts, so a value longer than the mask is kept whole. With completarZeros
        ' False the value is only trimmed.
        If completarZeros Then Formatar = Formatar.PadLeft(mascara.Length, "0"c)
    End Function

    ' Roda o esquema da empresa que acompanha o programa (sql\empresa.sql) no banco selecionado.
    Public Sub atualizaBancoDeDados()
        Dim script As String = IO.File.ReadAllText(IO.Path.Combine(caminhoRel, "sql", "empresa.sql"))
        ' Statements are split only at a semicolon that ends a line, so a semicolon inside a line
        ' stays in its statement. A failing statement shows its error, and the rest still run.
        For Each comando As String In script.Split(New String() {";" & vbLf, ";" & vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
            If comando.Trim <> "" Then Executar(comando)
        Next
    End Sub

    Public Sub CheckForUpdate()
        ' Only a network-deployed (ClickOnce) install checks for updates; otherwise nothing
        ' happens.
        If My.Application.IsNetworkDeployed Then StartUpdate()
    End Sub

    Public Sub StartUpdate()
        If My.Application.Deployment.CheckForUpdate() Then
            If MsgBox("Há uma nova versão do sistema. Deseja atualizar agora?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Atualização") = MsgBoxResult.Yes Then
                My.Application.Deployment.Update()
                MsgBox("O sistema foi atualizado e será reiniciado.", MsgBoxStyle.Information)
                Application.Restart()
            End If
        End If
    End Sub

End Module
