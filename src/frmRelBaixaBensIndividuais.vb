' Builds and shows a report of individually written-off assets, filtered by what the user types on
' this form. btImprimir_Click puts together a SQL query that joins imob to baixa, runs it through
' Consultar and passes the recordset to a Crystal Reports document shown in frmRelatorio. Text
' filters pass through EscaparSQL before they are placed inside quoted literals. While the query
' runs, the form is disabled and frmAguarde is shown, and the Finally block undoes both. The load
' handler sets the default date range to the processing month.
Imports CrystalDecisions.CrystalReports.Engine

Public Class frmRelBaixaBensIndividuais

    ''' <summary>
    ''' Doubles backslashes first and then single quotes, so O'Brien\x becomes O''Brien\\x.
    ''' </summary>
    Private Function EscaparSQL(ByVal valor As String) As String
        Return Replace(Replace(valor, "\", "\\"), "'", "''")
    End Function

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        Dim rpt As New ReportDocument
        Dim rs As New ADODB.Recordset
        Dim strSQL As String = ""
        Dim tamanho_mascara As Integer = 0

        Try
            ' The mask's length without dots is sent to the report as a constant column, so 1.2.34
            ' gives 4. Any exception while reading the setting falls back to 14.
            tamanho_mascara = Replace(getConfig("empresa.mascara_conta"), ".", "").Length
        Catch ex As Exception
            tamanho_mascara = 14
        End Try

        ' Disabling the form blocks a second click while the query runs. The Finally block
        ' re-enables it even when an exception is raised.
        Me.Enabled = False
        frmAguarde.Show(Me)

        Try
        'listagem fúncional.
        strSQL = "select concat(ib.dia_baixa, '/', ib.mes_baixa, '/', ib.ano_baixa) as data, ib.quantidade as quant, ib.descricao_uar as nomeuar, ib.id_uar as uar, " &
            "(baixa.valor_imob * -1) as valor, (baixa.depreciacao * -1) as depre, ib.odi, ib.nome_uc as uc, ib.conta, 'fuar', 'espec', ib.local_instalacao as local, " &
            " ib.conta as idPlano, ib.descricao_conta as descricaoPlano, " &
            "ib.odi as idOdi, ib.descricao_odi as descricaoOdi, " &
            "ib.id_tipo_uc as idTuc, ib.descricao_tipo_uc as descricaoTuc, " &
            "ib.num_patrimonial as patrimonio, " &
            "'1' as valor1, '1' as valor2, '1' as valor3, '1' as depre1, '1' as depre2, '1' as depre3, " &
            "ib.quantb, " &
            "'tipo' as tipo, " &
            "baixa.sub_odd, " &
            "'tip' as tip, " &
            "ib.descricao_centro_modular as cm, " &
            "lpad(ib.id_tipo_bem,2,'0') as a1, lpad(ib.id_a2,2,'0') as id_a2, lpad(ib.id_a3,2,'0') as id_a3, lpad(ib.id_a4,2,'0') as id_a4, lpad(ib.id_a5,2,'0') as id_a5, lpad(ib.id_a6,2,'0') as id_a6, ib.id_tipo_instalacao, ib.id_centro_modular, " &
            " ib.descricao_tipo_bem, ib.descricao_a2, ib.descricao_a3, ib.descricao_a4, ib.descricao_a5, ib.descricao_a6, ib.concessao, " &
            " ib.fabricante, ib.modelo, ib.num_ser, ib.ano_fabricacao, ib.id_operacional, trim(ib.auxiliar) as auxiliar, ib.unidade, ib.id, ib.sequencia, ib.ano_imob, " &
            tamanho_mascara & " as tamanho_mascara, ib.taxa_depreciacao, " &
            " concat(ib.dia_baixa, '/', ib.mes_baixa, '/', ib.ano_baixa) as data_baixa" &
            " from imob ib" &
            " inner join baixa on (ib.id = baixa.id and ib.sequencia = baixa.sequencia)" &
            " where ib.forma_imobil <> 'M'"

        'montagem da query de acordo com o filtro
        If txtTipUc.Text <> "" Then strSQL &= " and ib.id_tipo_uc = '" & EscaparSQL(txtTipUc.Text) & "'"
        If txtUc.Text <> "" Then strSQL &= " and ib.id_tipo_bem = '" & EscaparSQL(txtUc.Text) & "'"
        If txtUar.Text <> "" Then strSQL &= " and ib.id_uar = '" & EscaparSQL(txtUar.Text) & "'"
        If txtConta.Text <> "" Then strSQL &= " and ib.conta like '%" & EscaparSQL(txtConta.Text) & "%'"
        If txtOdi.Text <> "" Then strSQL &= " and ib.odi = '" & EscaparSQL(txtOdi.Text) & "'"
        ' A UG of 00 and an empty UG both mean that no unit filter is applied.
        If txtUG.Text <> "00" Then
            If txtUG.Text.Length > 0 Then strSQL &= " and ib.ug='" & EscaparSQL(txtUG.Text) & "'"
        End If
        If txtPatrimonio.Text <> "" Then strSQL &= " and ib.num_patrimonial like '%" & EscaparSQL(txtPatrimonio.Text) & "%'"
        ' The date filter is used only when both pickers show 10-character text. The baixa date is
        ' rebuilt from its separate day, month and year columns and cast to a date, then compared
        ' with the two formatted bounds.
        If dtpDataInicial.Text.Length = 10 And dtpDataFinal.Text.Length = 10 Then
            strSQL &= " and cast(concat(ib.ano_baixa, '-', ib.mes_baixa, '-', ib.dia_baixa) as date) BETWEEN '" &
                      Format(Convert.ToDateTime(FormatarData(dtpDataInicial, 2)), "yyyy-MM-dd") & "' AND '" &
                      Format(Convert.ToDateTime(FormatarData(dtpDataFinal, 2)), "yyyy-MM-dd") & "' "
        End If

        ' This order groups the rows by account, then ODI, then UC type, with each asset's
        ' sequences kept together.
        strSQL &= " order by ib.conta, ib.odi, ib.id_tipo_uc, ib.id, ib.sequencia"

        'faz a consulta no banco de dados
        If Consultar(strSQL, rs) Then
            ' An empty result shows a message and opens no report.
            If rs.RecordCount > 0 Then
                'carrega o relatorio
                rpt.Load(Application.StartupPath & "\rel\repBaixaBensIndividuais.rpt")
                rpt.SetDataSource(rs)

                'carrego o cabeçalho
                rpt.Subreports.Item("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("", ""))

                'apresenta informacoes do relatorio
                rpt.SetParameterValue("pTitulo", "Relatório Baixa de Bens Individuais")
                rpt.SetParameterValue("pLabel", "Período referência: ")
                ' The period text always comes from the pickers, even when the date filter above
                ' was not applied.
                rpt.SetParameterValue("pDescricao", dtpDataInicial.Text & " a " & dtpDataFinal.Text)
                rpt.SetParameterValue("pIndice", chkIndice.Checked)

                'apresenta relatorio
                Dim frmView As New frmRelatorio
                ' The viewer receives the loaded report, so the report must be fully set up before
                ' Show is called.
                frmView.cryRpt = rpt
                frmView.Show(Me)
            Else
                MsgBox("Nenhum resultado encontrado", MsgBoxStyle.Information, "Atenção")
            End If
        End If
        Finally
        rs.Close()

        Me.Enabled = True
        frmAguarde.Close()
        End Try
    End Sub

    Private Sub ExecutarKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Esc closes the form, Ctrl+P starts printing through the button, and Enter moves focus to
        ' the next control as Tab does.
        If e.KeyCode = Keys.Escape Then 'ESC
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.P Then
            btImprimir.PerformClick()
        ElseIf e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}") 'envia a tecla TAB para o componente
        End If
    End Sub

    Private Sub frmRelBaixaBensIndividuais_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim m, a As String

        ' Takes the month from characters 4 to 5 and the year from characters 7 to 10 of the
        ' processing date. The default range then runs from day 1 to DaysInMonth, so a February in
        ' a leap year ends on day 29.
        m = getConfig("data_processamento")
        m = Mid(m, 4, 2)
        a = Mid(getConfig("data_processamento"), 7, 4)

        dtpDataInicial.Value = DateSerial(a, m, 1)
        dtpDataFinal.Value = DateSerial(a, m, DateTime.DaysInMonth(a, m))
    End Sub

    Private Sub gbOpcoesImpressao_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbOpcoesImpressao.Enter

    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub
End Class
