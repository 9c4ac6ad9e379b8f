''' <summary>
''' Prints write-offs of mass items: each baixa row joined to its imob record by id and sequencia,
''' limited to forma_imobil M. The click handler reads the account mask length and builds the query.
''' It appends a clause and a bound value for each filled filter and for a complete range on the
''' write-off date, then passes the result to MostrarRelatorio. The valor and depre columns come
''' with their sign inverted (times -1), and the attribute codes are left-padded to two digits, so 7
''' becomes 07. Load sets the range to the whole active month.
''' </summary>
Public Class frmRelBaixaBensMassa

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        Dim rs As New ADODB.Recordset
        Dim valores As New List(Of Object)
        Dim strSQL As String
        Dim tamanho_mascara As Integer

        Try
            ' This is the mask length without dots. It is read before the form is disabled and
            ' falls back to 14 if reading it throws.
            tamanho_mascara = Replace(getConfig("empresa.mascara_conta"), ".", "").Length
        Catch ex As Exception
            tamanho_mascara = 14
        End Try

        Me.Enabled = False
        frmAguarde.Show(Me)

        ' As colunas do relatório de baixas de bens individuais, para os bens de massa: cada linha
        ' de baixa, com a sua data, quantidade, valor e depreciação baixados.
        strSQL = "select concat(baixa.dia_baixa, '/', baixa.mes_baixa, '/', baixa.ano_baixa) as data, baixa.quantidade as quant, ib.descricao_uar as nomeuar, ib.id_uar as uar, " &
            "(baixa.valor_imob * -1) as valor, (baixa.depreciacao * -1) as depre, ib.odi, ib.nome_uc as uc, ib.conta, 'fuar', 'espec', ib.local_instalacao as local, " &
            " ib.conta as idPlano, ib.descricao_conta as descricaoPlano, " &
            "ib.odi as idOdi, ib.descricao_odi as descricaoOdi, " &
            "ib.id_tipo_uc as idTuc, ib.descricao_tipo_uc as descricaoTuc, " &
            "ib.num_patrimonial as patrimonio, " &
            "'1' as valor1, '1' as valor2, '1' as valor3, '1' as depre1, '1' as depre2, '1' as depre3, " &
            "ib.quantb, 'tipo' as tipo, baixa.sub_odd, 'tip' as tip, " &
            "ib.descricao_centro_modular as cm, " &
            "lpad(ib.id_tipo_bem,2,'0') as a1, lpad(ib.id_a2,2,'0') as id_a2, lpad(ib.id_a3,2,'0') as id_a3, lpad(ib.id_a4,2,'0') as id_a4, lpad(ib.id_a5,2,'0') as id_a5, lpad(ib.id_a6,2,'0') as id_a6, ib.id_tipo_instalacao, ib.id_centro_modular, " &
            " ib.descricao_tipo_bem, ib.descricao_a2, ib.descricao_a3, ib.descricao_a4, ib.descricao_a5, ib.descricao_a6, ib.concessao, " &
            " ib.fabricante, ib.modelo, ib.num_ser, ib.ano_fabricacao, ib.id_operacional, trim(ib.auxiliar) as auxiliar, ib.unidade, ib.id, ib.sequencia, ib.ano_imob, " &
            tamanho_mascara & " as tamanho_mascara, ib.taxa_depreciacao, " &
            " concat(baixa.dia_baixa, '/', baixa.mes_baixa, '/', baixa.ano_baixa) as data_baixa" &
            " from imob ib" &
            " inner join baixa on (ib.id = baixa.id and ib.sequencia = baixa.sequencia)" &
            " where ib.forma_imobil = 'M'"

        ' Each filled box adds its condition and its value in the same order. Here type, item
        ' type, UAR and ODI must match exactly.
        If txtTipUc.Text <> "" Then strSQL &= " and ib.id_tipo_uc = ?" : valores.Add(txtTipUc.Text)
        If txtUc.Text <> "" Then strSQL &= " and ib.id_tipo_bem = ?" : valores.Add(txtUc.Text)
        If txtUar.Text <> "" Then strSQL &= " and ib.id_uar = ?" : valores.Add(txtUar.Text)
        ' Account and asset number match anywhere in the field; for example, 132 finds every
        ' account containing 132.
        If txtConta.Text <> "" Then strSQL &= " and ib.conta like concat('%', ?, '%')" : valores.Add(txtConta.Text)
        If txtOdi.Text <> "" Then strSQL &= " and ib.odi = ?" : valores.Add(txtOdi.Text)
        ' "00" ou vazio: todas as unidades geradoras.
        If txtUG.Text <> "00" And txtUG.Text.Length > 0 Then strSQL &= " and ib.ug = ?" : valores.Add(txtUG.Text)
        If txtPatrimonio.Text <> "" Then strSQL &= " and ib.num_patrimonial like concat('%', ?, '%')" : valores.Add(txtPatrimonio.Text)
        ' O período só filtra quando as duas datas estão completas.
        If dtpDataInicial.Text.Length = 10 And dtpDataFinal.Text.Length = 10 Then
            ' Filters on the write-off's own date, not the item's acquisition date, with both ends
            ' inclusive.
            strSQL &= " and cast(concat(baixa.ano_baixa, '-', baixa.mes_baixa, '-', baixa.dia_baixa) as date) BETWEEN ? AND ?"
            valores.Add(Format(dtpDataInicial.Value, "yyyy-MM-dd"))
            valores.Add(Format(dtpDataFinal.Value, "yyyy-MM-dd"))
        End If

        ' Sorting down to id and sequencia keeps each item's write-off rows together.
        strSQL &= " order by ib.conta, ib.odi, ib.id_tipo_uc, ib.id, ib.sequencia"

        If Consultar(strSQL, rs, valores.ToArray()) Then
            MostrarRelatorio(Me, rs, rs.RecordCount, "repBaixaBensMassa.rpt", "Relatório Baixa de Bens de Massa", _
                             "Período referência: ", dtpDataInicial.Text & " a " & dtpDataFinal.Text)
            rs.Close()
        End If

        Me.Enabled = True
        frmAguarde.Close()
    End Sub

    Private Sub ExecutarKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.P Then
            btImprimir.PerformClick()
        ElseIf e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub frmRelBaixaBensMassa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' O período padrão é o mês ativo inteiro.
        dtpDataInicial.Value = DateSerial(getAnoAtivo, getMesAtivo(), 1)
        dtpDataFinal.Value = DateSerial(getAnoAtivo, getMesAtivo(), Date.DaysInMonth(getAnoAtivo, getMesAtivo()))
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub
End Class
