' Builds and prints the report of assets registered in mass form (forma_imobil = 'M') whose
' quantity differs from quantb. The print handler picks a base query by reference month and
' appends an and-clause for each filled filter field. It runs the query through Consultar into an
' ADODB recordset and binds that recordset to a Crystal Reports document. Two configuration flags
' and the analytic or synthetic option decide the report file and its parameters, and frmRelatorio
' displays the result. Small handlers tie the index checkbox to the analytic option, format
' attribute codes on leaving their boxes and map Esc, Ctrl+P and Enter to close, print and next
' field.
Imports ADODB
Public Class frmRelBensMassa

    ''' <summary>
    ''' Doubles every backslash and every single quote so the value stays inside the single-quoted
    ''' literal the caller wraps it in. For example ab'c becomes ab''c.
    ''' </summary>
    Private Function TextoSql(ByVal valor As String) As String
        Return valor.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Turns a typed code into a bare SQL number. Val reads the leading numeric part and skips
    ''' spaces, so "12a" gives 12 and text with no leading digits gives 0. The invariant culture
    ''' keeps a dot as decimal separator whatever the machine locale, so 1.5 is written as 1.5, not
    ''' 1,5. The result is inserted without quotes.
    ''' </summary>
    Private Function NumeroSql(ByVal valor As String) As String
        Return Val(valor).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Runs the whole report: build the query, fetch, choose the report file, set parameters and
    ''' show. ind_correc and tamanho_mascara are fixed here, so 1 is always passed as pIndicCorrec
    ''' and 0 is written into the query as the tamanho_mascara column.
    ''' </summary>
    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        Dim arquivo As String
        Dim oRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim ind_correc, tamanho_mascara As Integer
        Dim rc As Recordset
        Dim SQL As String = ""

        rc = New Recordset

        ind_correc = 1
        tamanho_mascara = 0
        arquivo = ""

        ' The form is disabled and the wait window shown before any work. The Finally block below
        ' undoes both, so they are restored even when building the query, running it or loading
        ' the report throws.
        Me.Enabled = False
        frmAguarde.Show(Me)

        Try
        ' When the picker shows a month other than the active period, quantity, value and
        ' depreciation come from the imob_historico rows for that month, joined on id and
        ' sequencia; otherwise they come straight from imob. The picker text is read as MM/yyyy:
        ' its first two characters become mes_depre and its last four ano_depre. Both base queries
        ' end inside a WHERE clause, which is what lets every filter below start with and.
        If getMesAtivo() & "/" & getAnoAtivo() <> dtpMesAno.Text Then
            SQL = "select concat(ib.dia_imob, '/', ib.mes_imob, '/', ib.ano_imob) as data, ih.quantidade as quant, ib.descricao_uar as nomeuar, ib.id_uar as uar, ih.valor_imob as valor, " & _
                "ih.depreciacao as depre, " & _
                "coalesce(ib.odi, 0) as odi, ib.nome_uc as uc, LEFT(ib.conta, 9) as conta, 'fuar', 'espec', ib.local_instalacao as local,  " & _
                "coalesce(ib.conta, '') as idPlano, " & _
                "ib.descricao_conta as descricaoPlano, " & _
                "ib.odi as idOdi, " & _
                "ib.descricao_odi as descricaoOdi, " & _
                "ib.id_tipo_uc as idTuc, " & _
                "ib.descricao_tipo_uc as descricaoTuc, " & _
                "ib.num_patrimonial as patrimonio, " & _
                "'1' as valor1, " & _
                "'1' as valor2, " & _
                "'1' as valor3, " & _
                "'1' as depre1, " & _
                "'1' as depre2, " & _
                "'1' as depre3, " & _
                "ib.quantb, " & _
                "'tipo' as tipo, " & _
                "'subuar' as subuar, " & _
                "'tip' as tip, " & _
                "ib.descricao_centro_modular as cm, " & _
                "ib.id_tipo_bem as a1, " & _
                "coalesce(id_a2, 0) as id_a2, " & _
                "coalesce(id_a3, 0) as id_a3, " & _
                "coalesce(id_a4, 0) as id_a4, " & _
                "coalesce(id_a5, 0) as id_a5, " & _
                "coalesce(id_a6, 0) as id_a6, " & _
                "ib.id_tipo_instalacao, " & _
                "coalesce(if(id_centro_modular = '', 0, id_centro_modular), 0) as id_centro_modular, " & _
                " ib.descricao_tipo_bem, " & _
                "coalesce((select cad_tabela.descricao from cad_tabela, cad_tipo_bem where cad_tipo_bem.id_tipo_bem = ib.id_tipo_bem and cad_tipo_bem.id_tipo_uc = ib.id_tipo_uc and cad_tipo_bem.a2 = cad_tabela.tabela and cad_tabela.codigo = ib.id_a2 limit 1), '') as descricao_a2, " & _
                "coalesce((select cad_tabela.descricao from cad_tabela, cad_tipo_bem where cad_tipo_bem.id_tipo_bem = ib.id_tipo_bem and cad_tipo_bem.id_tipo_uc = ib.id_tipo_uc and cad_tipo_bem.a3 = cad_tabela.tabela and cad_tabela.codigo = ib.id_a3 limit 1), '') as descricao_a3, " & _
                "coalesce((select cad_tabela.descricao from cad_tabela, cad_tipo_bem where cad_tipo_bem.id_tipo_bem = ib.id_tipo_bem and cad_tipo_bem.id_tipo_uc = ib.id_tipo_uc and cad_tipo_bem.a4 = cad_tabela.tabela and cad_tabela.codigo = ib.id_a4 limit 1), '') as descricao_a4, " & _
                "coalesce((select cad_tabela.descricao from cad_tabela, cad_tipo_bem where cad_tipo_bem.id_tipo_bem = ib.id_tipo_bem and cad_tipo_bem.id_tipo_uc = ib.id_tipo_uc and cad_tipo_bem.a5 = cad_tabela.tabela and cad_tabela.codigo = ib.id_a5 limit 1), '') as descricao_a5, " & _
                "coalesce((select cad_tabela.descricao from cad_tabela, cad_tipo_bem where cad_tipo_bem.id_tipo_bem = ib.id_tipo_bem and cad_tipo_bem.id_tipo_uc = ib.id_tipo_uc and cad_tipo_bem.a6 = cad_tabela.tabela and cad_tabela.codigo = ib.id_a6 limit 1), '') as descricao_a6, " & _
                "ib.concessao, " & _
                " ib.fabricante, " & _
                "ib.modelo, " & _
                "ib.num_ser, " & _
                "ib.ano_fabricacao, " & _
                "ib.id_operacional, " & _
                "ib.auxiliar, " & _
                "ib.unidade, " & _
                "ib.id, " & _
                "ib.ano_imob, " & _
                tamanho_mascara & " as tamanho_mascara, " & _
                "coalesce(ib.internacional, 3) as internac, " & _
                " coalesce(valor_cmc,0) AS valor_correcao, " & _
                "coalesce(valor_reav,0) as valor_reav, " & _
                "coalesce(depre_cmc,0) as depre_correcao, " & _
                "coalesce(depre_reav,0) as depre_reav " & _
                " from imob ib " & _
                "inner join imob_historico ih on (ib.id = ih.id " & _
                "                                         and ib.sequencia = ih.sequencia " & _
                "                                         and ih.mes_depre = '" & Strings.Left(dtpMesAno.Text, 2) & "' " & _
                "                                         and ih.ano_depre = '" & Strings.Right(dtpMesAno.Text, 4) & "' " & _
                "                                         and ih.quantidade <> coalesce(ih.quantb, 0)) " & _
                "WHERE ib.forma_imobil = 'M' "
        Else
            ' quantb is coalesced as in the history branch, so a row whose quantb is NULL is
            ' still returned.
            SQL = "select concat(ib.dia_imob, '/', ib.mes_imob, '/', ib.ano_imob) as data, ib.quantidade as quant, ib.descricao_uar as nomeuar, ib.id_uar as uar, ib.valor_imob as valor, ib.depreciacao as depre, " & _
                "coalesce(ib.odi, 0) as odi, ib.nome_uc as uc, LEFT(ib.conta, 9) as conta, 'fuar', 'espec', ib.local_instalacao as local, " & _
                " coalesce(ib.conta, '') as idPlano, " & _
                "ib.descricao_conta as descricaoPlano, " & _
                "ib.odi as idOdi, " & _
                "ib.descricao_odi as descricaoOdi, " & _
                "ib.id_tipo_uc as idTuc, " & _
                "ib.descricao_tipo_uc as descricaoTuc, " & _
                "ib.num_patrimonial as patrimonio, " & _
                "'1' as valor1, " & _
                "'1' as valor2, " & _
                "'1' as valor3, " & _
                "'1' as depre1, " & _
                "'1' as depre2, " & _
                "'1' as depre3, " & _
                "ib.quantb, " & _
                "'tipo' as tipo, " & _
                "'subuar' as subuar, " & _
                "'tip' as tip, " & _
                "ib.descricao_centro_modular as cm, " & _
                "ib.id_tipo_bem as a1, " & _
                "coalesce(id_a2, 0) as id_a2, " & _
                "coalesce(id_a3, 0) as id_a3, " & _
                "coalesce(id_a4, 0) as id_a4, " & _
                "coalesce(id_a5, 0) as id_a5, " & _
                "coalesce(id_a6, 0) as id_a6, " & _
                "ib.id_tipo_instalacao, " & _
                "coalesce(if(id_centro_modular = '', 0, id_centro_modular), 0) as id_centro_modular, " & _
                " ib.descricao_tipo_bem, " & _
                "coalesce((select cad_tabela.descricao from cad_tabela, cad_tipo_bem where cad_tipo_bem.id_tipo_bem = ib.id_tipo_bem and cad_tipo_bem.id_tipo_uc = ib.id_tipo_uc and cad_tipo_bem.a2 = cad_tabela.tabela and cad_tabela.codigo = ib.id_a2 limit 1), '') as descricao_a2, " & _
                "coalesce((select cad_tabela.descricao from cad_tabela, cad_tipo_bem where cad_tipo_bem.id_tipo_bem = ib.id_tipo_bem and cad_tipo_bem.id_tipo_uc = ib.id_tipo_uc and cad_tipo_bem.a3 = cad_tabela.tabela and cad_tabela.codigo = ib.id_a3 limit 1), '') as descricao_a3, " & _
                "coalesce((select cad_tabela.descricao from cad_tabela, cad_tipo_bem where cad_tipo_bem.id_tipo_bem = ib.id_tipo_bem and cad_tipo_bem.id_tipo_uc = ib.id_tipo_uc and cad_tipo_bem.a4 = cad_tabela.tabela and cad_tabela.codigo = ib.id_a4 limit 1), '') as descricao_a4, " & _
                "coalesce((select cad_tabela.descricao from cad_tabela, cad_tipo_bem where cad_tipo_bem.id_tipo_bem = ib.id_tipo_bem and cad_tipo_bem.id_tipo_uc = ib.id_tipo_uc and cad_tipo_bem.a5 = cad_tabela.tabela and cad_tabela.codigo = ib.id_a5 limit 1), '') as descricao_a5, " & _
                "coalesce((select cad_tabela.descricao from cad_tabela, cad_tipo_bem where cad_tipo_bem.id_tipo_bem = ib.id_tipo_bem and cad_tipo_bem.id_tipo_uc = ib.id_tipo_uc and cad_tipo_bem.a6 = cad_tabela.tabela and cad_tabela.codigo = ib.id_a6 limit 1), '') as descricao_a6, " & _
                "ib.concessao, " & _
                " ib.fabricante, " & _
                "ib.modelo, " & _
                "ib.num_ser, " & _
                "ib.ano_fabricacao, " & _
                "ib.id_operacional, " & _
                "ib.auxiliar, " & _
                "ib.unidade, " & _
                "ib.id, " & _
                "ib.ano_imob, " & _
                tamanho_mascara & " as tamanho_mascara, " & _
                "coalesce(ib.internacional, 3) as internac, " & _
                " coalesce(valor_cmc,0) AS valor_correcao, " & _
                "coalesce(valor_reav,0) as valor_reav, " & _
                "coalesce(depre_cmc,0) as depre_correcao, " & _
                "coalesce(depre_reav,0) as depre_reav " & _
                " FROM imob ib WHERE ib.quantidade <> coalesce(ib.quantb, 0) and ib.forma_imobil = 'M'"
        End If

        ' Each filter is appended only when its box has text, so an empty box leaves that column
        ' unrestricted. Text filters go through TextoSql inside quotes, and conta matches as a
        ' prefix through like with a trailing %.
        If txtUar.Text <> "" Then
            SQL &= " and ib.id_uar = '" & TextoSql(txtUar.Text) & "'"
        End If

        If txtConta.Text <> "" Then
            SQL &= " and ib.conta like '" & TextoSql(txtConta.Text) & "%'"
        End If

        ' A UG of 00 or an empty box means no UG restriction.
        If txtUG.Text <> "00" And txtUG.Text.Length > 0 Then
            SQL &= " and ug='" & TextoSql(txtUG.Text) & "'"
        End If

        ' Numeric code filters are trimmed before the emptiness test and written through NumeroSql
        ' without quotes, so a non-numeric entry filters on 0.
        If Trim(txtId_tipo_instalacao.Text) <> "" Then
            SQL &= " and ib.id_tipo_instalacao = " & NumeroSql(txtId_tipo_instalacao.Text)
        End If

        If Trim(txtId_tipo_uc.Text) <> "" Then
            SQL &= " and ib.id_tipo_uc = " & NumeroSql(txtId_tipo_uc.Text)
        End If

        If Trim(txtId_tipo_bem.Text) <> "" Then
            SQL &= " and ib.id_tipo_bem = " & NumeroSql(txtId_tipo_bem.Text)
        End If

        If Trim(txtId_a2.Text) <> "" Then
            SQL &= " and ib.id_a2 = " & NumeroSql(txtId_a2.Text)
        End If

        If Trim(txtId_a3.Text) <> "" Then
            SQL &= " and ib.id_a3 = " & NumeroSql(txtId_a3.Text)
        End If

        If Trim(txtId_a4.Text) <> "" Then
            SQL &= " and ib.id_a4 = " & NumeroSql(txtId_a4.Text)
        End If

        If Trim(txtId_a5.Text) <> "" Then
            SQL &= " and ib.id_a5 = " & NumeroSql(txtId_a5.Text)
        End If

        If Trim(txtId_a6.Text) <> "" Then
            SQL &= " and ib.id_a6 = " & NumeroSql(txtId_a6.Text)
        End If

        If txtOdi.Text <> "" Then
            SQL &= " and ib.odi = '" & TextoSql(txtOdi.Text) & "'"
        End If

        ' The period filter applies only when both pickers hold ten characters, that is, a
        ' complete date. The row date is rebuilt from ano_imob, mes_imob and dia_imob and compared
        ' with both ends converted to yyyy-MM-dd. BETWEEN includes both ends.
        If dtpDataInicial.Text.Length = 10 And dtpDataFinal.Text.Length = 10 Then
            SQL &= " and cast(concat(ano_imob, '-', mes_imob, '-', dia_imob) as date) BETWEEN '" & Format(Convert.ToDateTime(FormatarData(dtpDataInicial, 2)), "yyyy-MM-dd") & "' AND '" & Format(Convert.ToDateTime(FormatarData(dtpDataFinal, 2)), "yyyy-MM-dd") & "' "
        End If

        ' The order by must come after every filter. Padding odi to six characters with leading
        ' zeros makes codes sort by numeric value: 42 becomes 000042 and sorts before 100
        ' (000100), whereas plain text order would put 100 first. Ties end on ano_imob, mes_imob,
        ' id and sequencia.
        SQL &= " order by LEFT(ib.conta, 10), LPAD(ib.odi, 6, '0'), ib.id_tipo_instalacao, ib.id_tipo_uc, ib.id_a2, ib.id_a3, ib.id_a4, ib.id_a5, ib.id_a6, " & _
                " ib.ano_imob, ib.mes_imob, ib.id, ib.sequencia"

        ' When Consultar returns False, no report and no message are produced here. When it
        ' succeeds with no rows, a message box is shown instead of the report.
        If Consultar(SQL, rc) Then
            If rc.RecordCount > 0 Then
                ' Picks the report file suffix from the correcao and reavaliacao settings, where
                ' only S counts as on. Neither flag gives no suffix, correcao alone gives _C,
                ' reavaliacao alone gives _R and both give _CR. For example, correcao S with
                ' reavaliacao N loads repBensMassa_C.rpt in the analytic layout.
                If getConfig("correcao") <> "S" And getConfig("reavaliacao") <> "S" Then
                    arquivo = ""
                ElseIf getConfig("correcao") = "S" And getConfig("reavaliacao") <> "S" Then
                    arquivo = "_C"
                ElseIf getConfig("correcao") <> "S" And getConfig("reavaliacao") = "S" Then
                    arquivo = "_R"
                ElseIf getConfig("correcao") = "S" And getConfig("reavaliacao") = "S" Then
                    arquivo = "_CR"
                End If

                ' The analytic layout uses repBensMassa plus the suffix, loaded from the rel
                ' folder under the startup path. The header subreport repCabecPadrao.rpt gets its
                ' own data source from getCabecalhoRelatorio. Only this layout receives pIndice,
                ' taken from chkIndice.
                If rdbAnalitico.Checked = True Then
                    oRpt.Load(Application.StartupPath & "\rel\repBensMassa" & arquivo & ".rpt")
                    oRpt.SetDataSource(rc)

                    oRpt.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("", ""))
                    oRpt.SetParameterValue("pLabel", "Período referência: ")
                    oRpt.SetParameterValue("pTitulo", "Relatório de Bens Massa (Analítico) ")

                    ' Without a full period, the description shows the reference month, or the
                    ' current month when no processing date is configured.
                    If dtpDataInicial.Text.Length = 10 And dtpDataFinal.Text.Length = 10 Then
                        oRpt.SetParameterValue("pDescricao", dtpDataInicial.Text & " a " & dtpDataFinal.Text)
                    Else
                        If getConfig("data_processamento").Length > 0 Then
                            oRpt.SetParameterValue("pDescricao", dtpMesAno.Text)
                        Else
                            oRpt.SetParameterValue("pDescricao", Format(Now, "MM/yyyy"))
                        End If
                    End If

                    oRpt.SetParameterValue("pIndicCorrec", ind_correc)
                    oRpt.SetParameterValue("pIndice", chkIndice.Checked)

                Else
                    ' The synthetic layout sets no pIndice and always describes the period with
                    ' both date pickers, even when no full period was entered.
                    oRpt.Load(Application.StartupPath & "\rel\repBensMassaResumido" & arquivo & ".rpt")
                    oRpt.SetDataSource(rc)

                    oRpt.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("", ""))
                    oRpt.SetParameterValue("pTitulo", "Relatório de Bens Massa (Sintético)")
                    oRpt.SetParameterValue("pLabel", "Período referência: ")
                    oRpt.SetParameterValue("pDescricao", dtpDataInicial.Text & " a " & dtpDataFinal.Text)
                    oRpt.SetParameterValue("pIndicCorrec", ind_correc)
                End If

                ' frmRelatorio receives the loaded document through cryRpt and is shown
                ' non-modally with this form as owner, so the handler continues straight into
                ' Finally.
                Dim frm As New frmRelatorio
                frm.cryRpt = oRpt
                frm.Show(Me)
            Else
                MsgBox("Nenhum resultado encontrado", MsgBoxStyle.Information, "Atenção")
            End If
        End If

        Finally
        ' Runs on every path, including an empty result or an exception. It re-enables the form,
        ' closes the wait window and closes the recordset.
        Me.Enabled = True
        frmAguarde.Close()
        rc.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Form-level key handling. Esc closes the form, Ctrl+P runs the print handler through
    ''' PerformClick so it takes the same path as a mouse click, and Enter is turned into Tab so it
    ''' moves focus to the next control.
    ''' </summary>
    Private Sub ExecutarKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.P Then
            btImprimir.PerformClick()
        ElseIf e.KeyCode = Keys.Enter Then 'Enter
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub frmRelBensMassa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starting on the active month and year means the first print takes the branch that reads
        ' imob directly, unless the user changes the month. If checking the analytic option
        ' changes its state, its CheckedChanged handler also enables chkIndice.
        dtpMesAno.Value = getMesAtivo() & "/" & getAnoAtivo()
        rdbAnalitico.Checked = True
    End Sub

    Private Sub gbOpcoesImpressao_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbOpcoesImpressao.Enter

    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' chkIndice only matters to the analytic layout, since only that layout receives pIndice. It
    ''' is disabled while synthetic is chosen and re-enabled by the analytic handler below.
    ''' </summary>
    Private Sub rdbSintetico_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbSintetico.CheckedChanged
        chkIndice.Enabled = False
    End Sub

    Private Sub rdbAnalitico_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbAnalitico.CheckedChanged
        chkIndice.Enabled = True
    End Sub

    ''' <summary>
    ''' Shared LostFocus handler for the attribute code boxes. A non-empty entry is passed to
    ''' Formatar with the ## mask and written back, and an empty box is left as it is. sender is
    ''' used late-bound, so each handled control must expose Text.
    ''' </summary>
    Private Sub txtAtributosLostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtId_tipo_instalacao.LostFocus, txtId_tipo_bem.LostFocus, txtId_a2.LostFocus, txtId_a3.LostFocus, txtId_a4.LostFocus, txtId_a5.LostFocus, txtId_a6.LostFocus
        If sender.Text <> "" Then
            sender.Text = Formatar(sender.Text, "##", True)
        End If
    End Sub
End Class
