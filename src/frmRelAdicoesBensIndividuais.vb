''' <summary>
''' Prints additions of individual items. The click handler reads the account mask length and builds
''' a long query whose lookup columns come from a loop. It then appends a parameterized clause for
''' each filled filter box and for a complete date range, and passes the recordset to
''' MostrarRelatorio. Values are added to valores in the same order as the ? marks they fill, so
''' each clause and its value must be appended together. Load sets the range to the whole active
''' month.
''' </summary>
Public Class frmRelAdicoesBensIndividuais

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        Dim rs As New ADODB.Recordset
        Dim valores As New List(Of Object)
        Dim sql As String
        Dim tamMascara As Integer

        Me.Enabled = False
        frmAguarde.Show(Me)

        Try
            ' This is the length of the account mask without its dots; for example, a mask
            ' 9.99.999 gives 6. Any exception while reading it falls back to 14.
            tamMascara = Replace(getConfig("empresa.mascara_conta"), ".", "").Length()
        Catch ex As Exception
            tamMascara = 14
        End Try

        ' As mesmas colunas do relatório de adições de bens de massa, para os bens individuais
        ' (forma_imobil diferente de 'M') em serviço.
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
                    " ib.descricao_tipo_bem, "
        ' Adds one correlated subquery for each of a2 to a6. Each takes the description from
        ' cad_tabela, using the table named in that column of cad_tipo_bem and the code in the
        ' item's matching id column. For a3, it matches cad_tipo_bem.a3 with cad_tabela.tabela and
        ' ib.id_a3 with cad_tabela.codigo, aliased descricao_a3. limit 1 keeps a single value, and
        ' coalesce turns no match into an empty string.
        For Each a As String In New String() {"a2", "a3", "a4", "a5", "a6"}
            sql = sql & "coalesce((select cad_tabela.descricao from cad_tabela, cad_tipo_bem where cad_tipo_bem.id_tipo_bem = ib.id_tipo_bem and cad_tipo_bem.id_tipo_uc = ib.id_tipo_uc and cad_tipo_bem." & a & " = cad_tabela.tabela and cad_tabela.codigo = ib.id_" & a & " limit 1), '') as descricao_" & a & ", "
        Next
        ' The mask length goes in as a numeric literal column with the same value on every row.
        ' Rows whose quantidade equals quantb, and mass items, are left out.
        sql = sql & "ib.concessao, " & _
                    " ib.fabricante, ib.modelo, ib.num_ser, " & _
                    "ib.ano_fabricacao, ib.id_operacional, ib.auxiliar, ib.unidade, " & _
                    "ib.id, ib.ano_imob, " & tamMascara & " as tamanho_mascara, " & _
                    "coalesce(ib.internacional, 0) as internac, " & _
                    "coalesce(valor_cmc,0) AS valor_correcao, " & _
                    "coalesce(valor_reav,0) as valor_reav, " & _
                    "coalesce(depre_cmc,0) as depre_correcao, " & _
                    "coalesce(depre_reav,0) as depre_reav " & _
                    " FROM imob ib " & _
                    "WHERE ib.quantidade <> ib.quantb and ib.forma_imobil <> 'M'"

        ' In a single-line If, both statements after Then depend on the test, so a clause and its
        ' value are added together or not at all. These five filters match exactly.
        If txtTipUc.Text <> "" Then sql &= " and ib.id_tipo_uc = ?" : valores.Add(txtTipUc.Text)
        If txtUc.Text <> "" Then sql &= " and ib.id_tipo_bem = ?" : valores.Add(txtUc.Text)
        If txtUar.Text <> "" Then sql &= " and ib.id_uar = ?" : valores.Add(txtUar.Text)
        If txtConta.Text <> "" Then sql &= " and ib.conta = ?" : valores.Add(txtConta.Text)
        If txtOdi.Text <> "" Then sql &= " and ib.odi = ?" : valores.Add(txtOdi.Text)

        ' O período só filtra quando as duas datas estão completas.
        If dtpDataInicial.Text.Length = 10 And dtpDataFinal.Text.Length = 10 Then
            ' Both ends are inclusive and are compared with dates built from the item's day, month
            ' and year columns.
            sql &= " and cast(concat(ano_imob, '-', mes_imob, '-', dia_imob) as date) BETWEEN ? AND ?"
            valores.Add(Format(dtpDataInicial.Value, "yyyy-MM-dd"))
            valores.Add(Format(dtpDataFinal.Value, "yyyy-MM-dd"))
        End If

        ' Sorted by account, ODI, item type, asset number and UAR, then by acquisition date.
        sql &= " order by ib.conta, ib.odi, ib.id_tipo_bem, ib.num_patrimonial, " & _
               "ib.id_uar, ib.ano_imob, ib.mes_imob, ib.dia_imob"

        If Consultar(sql, rs, valores.ToArray()) Then
            MostrarRelatorio(Me, rs, rs.RecordCount, "repAdBensIndividuais.rpt", "Relatório de Adições de Bens Individuais", _
                             "Período referência: ", dtpDataInicial.Text & " a " & dtpDataFinal.Text)
            rs.Close()
        End If

        Me.Enabled = True
        frmAguarde.Close()
    End Sub

    Private Sub ExecutarKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.P Then
            btImprimir.PerformClick()
        ElseIf e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub frmRelAdicoesBensIndividuais_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' O período padrão é o mês ativo inteiro.
        dtpDataInicial.Value = DateSerial(getAnoAtivo, getMesAtivo(), 1)
        ' Date.DaysInMonth gives the last day, for example 29 for February of a leap year.
        dtpDataFinal.Value = DateSerial(getAnoAtivo, getMesAtivo(), Date.DaysInMonth(getAnoAtivo, getMesAtivo()))
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub
End Class
