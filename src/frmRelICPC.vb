''' <summary>
''' Prints the ICPC 01 residual financial asset report. The click handler reads the items whose
''' quantidade differs from quantb, each with its effective depreciation rate. For each item it
''' calls frmRelProjDepre.DepreciacaoProjetada with the month count up to the chosen end month, and
''' adds one row to a dsICPC_01 dataset. That dataset is then handed to MostrarRelatorio. Load
''' starts the end month at the active month.
''' </summary>
Public Class frmRelICPC

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        Dim rs As New ADODB.Recordset
        Dim ds As New dsICPC_01
        ' This MM/yyyy text is stored in every row and shown in the header.
        Dim fim As String = Format(dtpMesAno.Value, "MM/yyyy")
        ' Meses a depreciar do mês aberto (ainda sem depreciação) até o fim da concessão, inclusive.
        Dim meses As Integer = DateDiff(DateInterval.Month, DateSerial(getAnoAtivo, getMesAtivo, 1), dtpMesAno.Value) + 1

        Me.Enabled = False
        frmAguarde.Show(Me)

        ' A taxa é a do bem, ou a tx_depre69 do tipo de UC nos casos da regra de
        ' frmExportacaoExcelImob (tensão e A2 nulos ou zero valem 999).
        If Consultar("SELECT coalesce(ib.conta, '') as conta, coalesce(ib.descricao_tipo_uc, '') as descricao, ib.valor_imob, ib.quantidade, ib.quantb, " & _
                     "ib.depreciacao, coalesce(ib.id_tipo_bem, 0) as id_tipo_bem, coalesce(ib.id_tipo_uc, 0) as id_tipo_uc, " & _
                     "coalesce(ib.tensao_trab, 0) as tensao_trab, coalesce(ib.id_a2, 0) as id_a2, coalesce(t.tx_depre69, 0) as tx_depre69, " & _
                     "case when (ib.id_tipo_bem = 9 and ib.id_tipo_uc = 215) or (ib.id_tipo_bem = 2 and ib.id_tipo_uc = 190) " & _
                     "or (ib.id_tipo_uc = 255 and coalesce(nullif(ib.tensao_trab, 0), 999) < 69) " & _
                     "or (ib.id_tipo_uc in (160, 340, 125) and coalesce(nullif(ib.id_a2, 0), 999) < 69) " & _
                     "then coalesce(t.tx_depre69, 0) else ib.taxa_depreciacao end as taxa " & _
                     "FROM imob ib LEFT JOIN cad_tipo_uc t ON (t.id_tipo_uc = ib.id_tipo_uc) " & _
                     "WHERE ib.quantidade <> ib.quantb ORDER BY ib.conta, ib.id_tipo_uc, ib.id, ib.sequencia", rs) Then
            ' Rate rule with numbers: a UC type 255 item with tensao_trab 13 gets tx_depre69. One
            ' with tensao_trab 0 becomes 999 and keeps taxa_depreciacao. When there is no
            ' cad_tipo_uc row, the left join makes tx_depre69 equal 0.
            Do While Not rs.EOF
                ' The month count works like this: with the active month March and the end month
                ' December of the same year, DateDiff gives 9, plus 1 makes 10. An end month equal
                ' to the active month gives 1.
                ds.dsDataSet.AdddsDataSetRow(rs.Fields("conta").Value, rs.Fields("descricao").Value, rs.Fields("valor_imob").Value, _
                    rs.Fields("quantidade").Value, rs.Fields("quantb").Value, _
                    frmRelProjDepre.DepreciacaoProjetada(rs.Fields("valor_imob").Value, rs.Fields("depreciacao").Value, rs.Fields("taxa").Value, meses), _
                    rs.Fields("id_tipo_uc").Value, fim, rs.Fields("taxa").Value, rs.Fields("id_tipo_bem").Value, rs.Fields("id_tipo_uc").Value, _
                    rs.Fields("tensao_trab").Value, rs.Fields("id_a2").Value, rs.Fields("tx_depre69").Value)
                rs.MoveNext()
            Loop
            ' The recordset is closed before the report, which reads the dataset rows instead.
            rs.Close()

            MostrarRelatorio(Me, ds, ds.dsDataSet.Rows.Count, "repICPC_01.rpt", "Cálculo Ativo Financeiro Residual - ICPC 01", "Fim da concessão: ", fim)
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

    Private Sub frmRelICPC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        dtpMesAno.Value = DateSerial(getAnoAtivo, getMesAtivo, 1)
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub
End Class
