''' <summary>
''' Builds and shows a report of the rows in the imob table whose forma_imobil is 'M' and whose
''' quantidade differs from quantb. The print handler narrows them with optional filters from the
''' text boxes and a date range, then loads the Crystal report file, binds the recordset and a
''' header subreport, and sets four parameters. It then hands the report document to a viewer form.
''' On load, the date pickers default to the whole active month. Keyboard shortcuts let the user
''' close the form, print or move between fields without the mouse.
''' </summary>
Public Class frmRelAdBensMassa

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        Dim cryRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim indiceC As Integer
        Dim tamMascara As Integer
        Dim RecSet As New ADODB.Recordset
        Dim sql As String

        indiceC = 0
        tamMascara = 0

        ' The form stays disabled and the wait form stays open until the Finally block, which
        ' undoes both whether the query succeeds, finds nothing or throws.
        Me.Enabled = False
        frmAguarde.Show(Me)

        Try
        Try
            tamMascara = Replace(getConfig("empresa.mascara_conta"), ".", "").Length()
        Catch ex As Exception
            tamMascara = 14
        End Try

        ' The correction index setting is only passed through to the report as the pIndicCorrec
        ' parameter.
        indiceC = getConfig("indice_correc")

        ' The quoted literals such as 'fuar' and '1' fill report columns with fixed values. Each
        ' descricao_aN subquery uses the cad_tipo_bem column aN to pick a cad_tabela table, then
        ' matches the row's id_aN code; it falls back to an empty string when nothing matches. The
        ' mask length is written into the SQL as a constant, so every row carries it.
        sql = "select " & _
                    "concat(ib.dia_imob, '/', ib.mes_imob, '/', ib.ano_imob) as data, " & _
                    "ib.quantidade as quant, ib.descricao_uar as nomeuar, " & _
                    "ib.id_uar as uar, ib.valor_imob as valor, ib.depreciacao as depre, " & _
                    "ib.odi, ib.nome_uc as uc, ib.conta, 'fuar', 'espec', " & _
                    "ib.local_instalacao as local,  " & _
                    "ib.conta as idPlano, ib.descricao_conta as descricaoPlano, " & _
                    "ib.odi as idOdi, ib.descricao_odi as descricaoOdi, " & _
                    "ib.id_tipo_uc as idTuc, ib.descricao_tipo_uc as descricaoTuc, " & _
                    "ib.num_patrimonial as patrimonio, '1' as valor1, " & _
                    "'1' as valor2, '1' as valor3, '1' as depre1, '1' as depre2, " & _
                    "'1' as depre3, ib.quantb, 'tipo' as tipo, 'subuar' as subuar, " & _
                    "'tip' as tip, ib.descricao_centro_modular as cm, " & _
                    "ib.id_tipo_bem as a1, coalesce(id_a2, 0) as id_a2, " & _
                    "coalesce(id_a3, 0) as id_a3, coalesce(id_a4, 0) as id_a4, " & _
                    "coalesce(id_a5, 0) as id_a5, coalesce(id_a6, 0) as id_a6, " & _
                    "ib.id_tipo_instalacao, ib.id_centro_modular, " & _
                    " ib.descricao_tipo_bem, " & _
                    "coalesce((select cad_tabela.descricao from cad_tabela, cad_tipo_bem where cad_tipo_bem.id_tipo_bem = ib.id_tipo_bem and cad_tipo_bem.id_tipo_uc = ib.id_tipo_uc and cad_tipo_bem.a2 = cad_tabela.tabela and cad_tabela.codigo = ib.id_a2 limit 1), '') as descricao_a2, " & _
                    "coalesce((select cad_tabela.descricao from cad_tabela, cad_tipo_bem where cad_tipo_bem.id_tipo_bem = ib.id_tipo_bem and cad_tipo_bem.id_tipo_uc = ib.id_tipo_uc and cad_tipo_bem.a3 = cad_tabela.tabela and cad_tabela.codigo = ib.id_a3 limit 1), '') as descricao_a3, " & _
                    "coalesce((select cad_tabela.descricao from cad_tabela, cad_tipo_bem where cad_tipo_bem.id_tipo_bem = ib.id_tipo_bem and cad_tipo_bem.id_tipo_uc = ib.id_tipo_uc and cad_tipo_bem.a4 = cad_tabela.tabela and cad_tabela.codigo = ib.id_a4 limit 1), '') as descricao_a4, " & _
                    "coalesce((select cad_tabela.descricao from cad_tabela, cad_tipo_bem where cad_tipo_bem.id_tipo_bem = ib.id_tipo_bem and cad_tipo_bem.id_tipo_uc = ib.id_tipo_uc and cad_tipo_bem.a5 = cad_tabela.tabela and cad_tabela.codigo = ib.id_a5 limit 1), '') as descricao_a5, " & _
                    "coalesce((select cad_tabela.descricao from cad_tabela, cad_tipo_bem where cad_tipo_bem.id_tipo_bem = ib.id_tipo_bem and cad_tipo_bem.id_tipo_uc = ib.id_tipo_uc and cad_tipo_bem.a6 = cad_tabela.tabela and cad_tabela.codigo = ib.id_a6 limit 1), '') as descricao_a6, " & _
                    "ib.concessao, " & _
                    " ib.fabricante, ib.modelo, ib.num_ser, " & _
                    "ib.ano_fabricacao, ib.id_operacional, ib.auxiliar, ib.unidade, " & _
                    "ib.id, ib.ano_imob, " & tamMascara & " as tamanho_mascara, " & _
                    "coalesce(ib.internacional, 0) as internac, " & _
                " coalesce(valor_cmc,0) AS valor_correcao, " & _
                "coalesce(valor_reav,0) as valor_reav, " & _
                "coalesce(depre_cmc,0) as depre_correcao, " & _
                "coalesce(depre_reav,0) as depre_reav " & _
                " FROM imob ib " & _
                "WHERE ib.quantidade <> ib.quantb and ib.forma_imobil = 'M'"


        ' Each non-empty filter adds one more AND condition on top of the WHERE clause, with its
        ' value escaped first. An empty box leaves that column unfiltered.
        If txtTipUc.Text <> "" Then
            sql = sql & " and ib.id_tipo_uc = '" & EscaparSql(txtTipUc.Text) & "'"
        End If

        If txtUc.Text <> "" Then
            sql = sql & " and ib.id_tipo_bem = '" & EscaparSql(txtUc.Text) & "'"
        End If

        If txtUar.Text <> "" Then
            sql = sql & " and ib.id_uar = '" & EscaparSql(txtUar.Text) & "'"
        End If

        If txtConta.Text <> "" Then
            sql = sql & " and ib.conta = '" & EscaparSql(txtConta.Text) & "'"
        End If

        If txtOdi.Text <> "" Then
            sql = sql & " and ib.odi = '" & EscaparSql(txtOdi.Text) & "'"
        End If

        ' The date filter applies only when both pickers show 10-character text. The row's date is
        ' rebuilt from its year, month and day columns, and BETWEEN includes both end dates.
        If dtpDataInicial.Text.Length = 10 And dtpDataFinal.Text.Length = 10 Then
            sql = sql & " and cast(concat(ano_imob, '-', mes_imob, '-', dia_imob) as date) BETWEEN '" & Format(Convert.ToDateTime(FormatarData(dtpDataInicial, 2)), "yyyy-MM-dd") & "' AND '" & Format(Convert.ToDateTime(FormatarData(dtpDataFinal, 2)), "yyyy-MM-dd") & "' "
        End If

        ' Sorting groups rows by account, odi, asset type and asset number, then by date within
        ' each group.
        sql = sql & " order by ib.conta, ib.odi, ib.id_tipo_bem, ib.num_patrimonial, " & _
                    "ib.id_uar, ib.ano_imob, ib.mes_imob, ib.dia_imob"

        ' When Consultar returns false, nothing is shown; only the Finally cleanup runs.
        If Consultar(sql, RecSet) Then
            If RecSet.RecordCount > 0 Then
                cryRpt.Load(Application.StartupPath & "\rel\repAdBensMassa.rpt")
                cryRpt.SetDataSource(RecSet)

                ' The header subreport needs its own data source, separate from the main
                ' recordset.
                cryRpt.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("", ""))

                cryRpt.SetParameterValue("pTitulo", "Relatório de Adições de Bens de Massa")
                cryRpt.SetParameterValue("pLabel", "Período referência: ")
                ' The period label always shows the picker texts, even when the date filter was
                ' skipped.
                cryRpt.SetParameterValue("pDescricao", dtpDataInicial.Text & " a " & dtpDataFinal.Text)
                cryRpt.SetParameterValue("pIndicCorrec", indiceC)

                Dim frmView As New frmRelatorio
                frmView.cryRpt = cryRpt
                frmView.Show(Me)
            Else
                MsgBox("Nenhum resultado encontrado", MsgBoxStyle.Information, "Atenção")
            End If
        End If

        Finally
        Me.Enabled = True
        frmAguarde.Close()

        RecSet.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Doubles backslashes and single quotes so a value stays inside its quoted SQL literal. For
    ''' example, ab'c\d becomes ab''c\\d.
    ''' </summary>
    Private Function EscaparSql(ByVal valor As String) As String
        Return Replace(Replace(valor, "\", "\\"), "'", "''")
    End Function

    Private Sub ExecutarKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form, and Ctrl+P runs the same path as the print button. Enter is
        ' turned into Tab so focus moves to the next field.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf (e.Control = True) And (e.KeyCode = Keys.P) Then
            btImprimir.PerformClick()
        ElseIf (e.KeyCode = Keys.Enter) Then
            SendKeys.Send("{TAB}")
        End If

    End Sub
    Private Sub frmRelAdBensMassa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sets the range to the first and last day of the active month. DaysInMonth accounts for
        ' leap years, so month 2 of a leap year ends on day 29.
        dtpDataInicial.Value = DateSerial(getAnoAtivo, getMesAtivo(), 1)
        dtpDataFinal.Value = DateSerial(getAnoAtivo, getMesAtivo(), Date.DaysInMonth(getAnoAtivo, getMesAtivo()))

    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub
End Class
