''' <summary>
''' Builds a Crystal Reports listing of individual asset rows from the imob table, filtered by this
''' form's fields, and opens it in a frmRelatorio viewer. The print handler picks one of two queries
''' by comparing the month picker with the active period. It appends optional AND filters and a
''' fixed ordering, runs the query through Consultar, and binds the recordset to the report. The
''' form stays disabled behind a wait form until the Finally block restores it. Load sets the picker
''' to the active period, so the current-period query is the default.
''' </summary>
Public Class frmRelBensIndividuais

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click

        Dim cryRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument

        Dim tamanho_mascara As Integer
        Dim sSQL As String = ""
        Dim rec As New ADODB.Recordset
        Dim frmRel As frmRelatorio

        tamanho_mascara = 0
        Try
            tamanho_mascara = Replace(getConfig("empresa.mascara_conta"), ".", "").Length
        Catch ex As Exception
            tamanho_mascara = 14
        End Try

        ' These are undone at the end of the Finally block, but they run before the Try starts, so
        ' a failure before the Try would leave the form disabled.
        Me.Enabled = False
        frmAguarde.Show(Me)

        Try
        ' Load sets the picker from this same expression, so an untouched picker compares equal
        ' and takes the current-period branch; any other picked month takes the history branch.
        If CDate(getMesAtivo() + "/" + getAnoAtivo()) <> dtpMesAno.Value Then

            ' The history branch takes quantity, value, depreciation and rate from the
            ' imob_historico row for the picked month and year. These are cut as the first 2 and
            ' last 4 characters of the picker text, which assumes text like "03/2024". Rows whose
            ' quantidade equals quantb (null counted as 0) are dropped in the join. The statement
            ' ends in an open WHERE so the filters below can append " and ...".
            sSQL = _
                "select " & _
                "concat(ib.dia_imob, '/', ib.mes_imob, '/', ib.ano_imob) as data, " & _
                "ih.quantidade as quant, " & _
                "ib.descricao_uar as nomeuar, ib.id_uar as uar, ih.valor_imob as valor, " & _
                "ih.depreciacao as depre, ib.odi, trim(ib.nome_uc) as uc, ib.conta, " & _
                "'fuar', 'espec', " & _
                "ib.local_instalacao as local,  " & _
                "ib.conta as idPlano, ib.descricao_conta as descricaoPlano, " & _
                "ib.odi as idOdi, ib.descricao_odi as descricaoOdi, " & _
                "ib.id_tipo_uc as idTuc, ib.descricao_tipo_uc as descricaoTuc, " & _
                "ib.num_patrimonial as patrimonio, " & _
                "'1' as valor1, '1' as valor2, '1' as valor3, '1' as depre1, '1' as depre2, '1' as depre3, " & _
                "ih.quantb, 'tipo' as tipo, 'subuar' as subuar, 'tip' as tip, ib.descricao_centro_modular as cm, " & _
                "ib.id_tipo_bem as a1, id_a2, id_a3, id_a4, id_a5, id_a6, ib.id_tipo_instalacao, ib.id_centro_modular,  " & _
                "ib.descricao_tipo_bem, ib.descricao_a2, ib.descricao_a3, ib.descricao_a4, ib.descricao_a5, ib.descricao_a6, " & _
                "ib.concessao,  " & _
                "ib.fabricante, ib.modelo, ib.num_ser, ib.ano_fabricacao, ib.id_operacional, " & _
                "trim(ib.auxiliar) as auxiliar, ib.unidade, ib.id, ib.sequencia, ib.ano_imob, " & tamanho_mascara & " as tamanho_mascara, ih.taxa_depreciacao, " & _
                "coalesce(ib.internacional, 3) as internac " & _
                " from imob ib " & _
                "inner join imob_historico ih on (ib.id = ih.id " & _
                "                                         and ib.sequencia = ih.sequencia " & _
                "                                         and ih.mes_depre = '" + Microsoft.VisualBasic.Left(dtpMesAno.Text, 2) + "' " & _
                "                                         and ih.ano_depre = '" + Microsoft.VisualBasic.Right(dtpMesAno.Text, 4) + "' " & _
                "                                         and ih.quantidade <> coalesce(ih.quantb, 0)) " & _
                "WHERE ib.forma_imobil <> 'M' "

        Else
            ' The current-period branch reads the values straight from imob. It resolves
            ' descriptions a2 to a6 through cad_tipo_bem and cad_tabela subqueries, giving an
            ' empty string when no match exists. quantidade_reg counts the imob rows sharing this
            ' id under the same exclusion rules.
            sSQL = _
                "select " & _
                "concat(ib.dia_imob, '/', ib.mes_imob, '/', ib.ano_imob) as data, " & _
                "ib.quantidade as quant, " & _
                "ib.descricao_uar as nomeuar, ib.id_uar as uar, ib.valor_imob as valor, " & _
                "ib.depreciacao as depre, ib.odi, trim(ib.nome_uc) as uc, ib.conta, " & _
                "'fuar', 'espec', " & _
                "ib.local_instalacao as local,  " & _
                "ib.conta as idPlano, ib.descricao_conta as descricaoPlano, " & _
                "ib.odi as idOdi, ib.descricao_odi as descricaoOdi, " & _
                "ib.id_tipo_uc as idTuc, ib.descricao_tipo_uc as descricaoTuc, " & _
                "ib.num_patrimonial as patrimonio, " & _
                "'1' as valor1, '1' as valor2, '1' as valor3, '1' as depre1, '1' as depre2, '1' as depre3, " & _
                "ib.quantb, 'tipo' as tipo, 'subuar' as subuar, 'tip' as tip, ib.descricao_centro_modular as cm, " & _
                "ib.id_tipo_bem as a1, id_a2, id_a3, id_a4, id_a5, id_a6, ib.id_tipo_instalacao, ib.id_centro_modular,  " & _
                "coalesce((select cad_tabela.descricao from cad_tabela, cad_tipo_bem where cad_tipo_bem.id_tipo_bem = ib.id_tipo_bem and cad_tipo_bem.id_tipo_uc = ib.id_tipo_uc and cad_tipo_bem.a2 = cad_tabela.tabela and cad_tabela.codigo = ib.id_a2 limit 1), '') as descricao_a2, " & _
                "coalesce((select cad_tabela.descricao from cad_tabela, cad_tipo_bem where cad_tipo_bem.id_tipo_bem = ib.id_tipo_bem and cad_tipo_bem.id_tipo_uc = ib.id_tipo_uc and cad_tipo_bem.a3 = cad_tabela.tabela and cad_tabela.codigo = ib.id_a3 limit 1), '') as descricao_a3, " & _
                "coalesce((select cad_tabela.descricao from cad_tabela, cad_tipo_bem where cad_tipo_bem.id_tipo_bem = ib.id_tipo_bem and cad_tipo_bem.id_tipo_uc = ib.id_tipo_uc and cad_tipo_bem.a4 = cad_tabela.tabela and cad_tabela.codigo = ib.id_a4 limit 1), '') as descricao_a4, " & _
                "coalesce((select cad_tabela.descricao from cad_tabela, cad_tipo_bem where cad_tipo_bem.id_tipo_bem = ib.id_tipo_bem and cad_tipo_bem.id_tipo_uc = ib.id_tipo_uc and cad_tipo_bem.a5 = cad_tabela.tabela and cad_tabela.codigo = ib.id_a5 limit 1), '') as descricao_a5, " & _
                "coalesce((select cad_tabela.descricao from cad_tabela, cad_tipo_bem where cad_tipo_bem.id_tipo_bem = ib.id_tipo_bem and cad_tipo_bem.id_tipo_uc = ib.id_tipo_uc and cad_tipo_bem.a6 = cad_tabela.tabela and cad_tabela.codigo = ib.id_a6 limit 1), '') as descricao_a6, " & _
                "ib.descricao_tipo_bem, " & _
                "ib.concessao,  " & _
                "ib.fabricante, ib.modelo, ib.num_ser, ib.ano_fabricacao, ib.id_operacional, " & _
                "trim(ib.auxiliar) as auxiliar, ib.unidade, ib.id, ib.sequencia, ib.ano_imob, " & tamanho_mascara & " as tamanho_mascara, taxa_depreciacao " & _
                ",(SELECT COUNT(id) FROM imob i WHERE i.forma_imobil <> 'M' AND i.quantidade <> COALESCE(quantb, 0) AND i.id=ib.id GROUP BY i.id) AS quantidade_reg, " & _
                "coalesce(ib.internacional, 3) as internac " & _
                "from imob ib " & _
                "where ib.forma_imobil <> 'M' and ib.quantidade <> coalesce(quantb, 0)"

        End If
        ' Each filter is added only when its box is non-empty, and its value is escaped before
        ' being embedded in the literal.
        If txtTipUc.Text <> "" Then
            sSQL = sSQL + " and ib.id_tipo_uc = '" + EscaparSql(txtTipUc.Text) + "'"
        End If
        If txtUc.Text <> "" Then
            sSQL = sSQL + " and ib.id_tipo_bem = '" + EscaparSql(txtUc.Text) + "'"
        End If
        If txtUar.Text <> "" Then
            sSQL = sSQL + " and ib.id_uar = '" + EscaparSql(txtUar.Text) + "'"
        End If
        If txtConta.Text <> "" Then
            ' Account uses a prefix match, so "12" also selects accounts such as "1201" and "129".
            sSQL = sSQL + " and ib.conta like '" + EscaparSql(txtConta.Text) + "%'"
        End If
        If txtOdi.Text <> "" Then
            sSQL = sSQL + " and ib.odi = '" + EscaparSql(txtOdi.Text) + "'"
        End If
        ' A UG of "00" or an empty box applies no UG filter.
        If txtUG.Text <> "00" Then
            If txtUG.Text.Length > 0 Then
                sSQL = sSQL + " and ib.ug='" + EscaparSql(txtUG.Text) + "'"
            End If
        End If
        If txtPatrimonio.Text <> "" Then
            sSQL = sSQL + " and ib.num_patrimonial = '" + EscaparSql(txtPatrimonio.Text) + "'"
        End If

        'Incluindo parâmetros das datas de processamento
        If dtpDataInicial.Text.Length = 10 And dtpDataFinal.Text.Length = 10 Then
            ' The range applies only when both date texts are exactly 10 characters long, e.g.
            ' "01/03/2024". Both ends are normalized to yyyy-MM-dd and compared inclusively
            ' against a date assembled from the row's year, month and day columns.
            sSQL = sSQL & " and cast(concat(ib.ano_imob, '-', ib.mes_imob, '-', ib.dia_imob) as date) BETWEEN '" & Format(Convert.ToDateTime(FormatarData(dtpDataInicial, 2)), "yyyy-MM-dd") & "' AND '" & Format(Convert.ToDateTime(FormatarData(dtpDataFinal, 2)), "yyyy-MM-dd") & "' "
        End If

        ' The ordering groups rows by account, then odi and UC type, keeping each id's sequences
        ' together for the report.
        sSQL = sSQL & " order by ib.conta, ib.odi, ib.id_tipo_uc, ib.id, ib.sequencia"

        ' When Consultar returns False, nothing is shown and no message appears; the Finally block
        ' still re-enables the form.
        If Consultar(sSQL, rec) Then
            If rec.RecordCount > 0 Then
                ' The report file is resolved relative to the executable's folder, and the header
                ' subreport gets its own data source from getCabecalhoRelatorio.
                cryRpt.Load(Application.StartupPath & "\rel\repBensIndividuais.rpt")
                cryRpt.SetDataSource(rec)
                cryRpt.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("", ""))

                cryRpt.SetParameterValue("pTitulo", "Relatório de Bens Individuais")
                cryRpt.SetParameterValue("pLabel", "Período referência: ")

                ' The description shows the explicit date range when both dates are given.
                ' Otherwise it shows the picker's month when data_processamento is configured, and
                ' the current month as MM/yyyy when it is not.
                If dtpDataInicial.Text.Length = 10 And dtpDataFinal.Text.Length = 10 Then
                    cryRpt.SetParameterValue("pDescricao", dtpDataInicial.Text + " a " + dtpDataFinal.Text)
                Else
                    If getConfig("data_processamento").Length > 0 Then
                        cryRpt.SetParameterValue("pDescricao", dtpMesAno.Text)
                    Else
                        cryRpt.SetParameterValue("pDescricao", Format(Now, "MM/yyyy"))
                    End If
                End If
                cryRpt.SetParameterValue("pIndice", chkIndice.Checked)

                ' The viewer receives the loaded report document and is shown modeless, owned by
                ' this form.
                frmRel = New frmRelatorio
                frmRel.cryRpt = cryRpt
                frmRel.Show(Me)
            Else
                MsgBox("Nenhum resultado encontrado", MsgBoxStyle.Information, "Atenção")
            End If

        End If

        Finally
        rec.Close()
        Me.Enabled = True
        frmAguarde.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Doubles backslashes before quotes so added characters are not escaped again, e.g. d'a\x
    ''' becomes d''a\\x. The backslash doubling matters on servers that treat backslash as an escape
    ''' inside string literals.
    ''' </summary>
    Private Function EscaparSql(ByVal valor As String) As String
        Return valor.Replace("\", "\\").Replace("'", "''")
    End Function

    Private Sub ExecutarKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Close()
        ElseIf e.Control And e.KeyCode = Keys.P Then
            btImprimir.PerformClick()
        ElseIf e.KeyCode = Keys.Return Then
            ' Enter is turned into Tab, moving focus to the next control instead of submitting.
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub frmRelBensIndividuais_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This sets the baseline that the print handler compares against to choose between current
        ' and historical data.
        dtpMesAno.Value = CDate(getMesAtivo() + "/" + getAnoAtivo())
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Close()
    End Sub
End Class
