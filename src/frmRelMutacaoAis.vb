''' <summary>
''' Prints the change in asset balance for each account over a required period. Additions,
''' write-offs and both sides of each transfer are merged into one derived table of dated, signed
''' values. A single grouping by account then splits them into the opening balance, the movements
''' within the period and the closing balance. Both dates are bound once, through a one-row derived
''' table p joined to every movement.
''' </summary>
Public Class frmRelMutacaoAis

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        Dim rs As New ADODB.Recordset

        ' Unlike the other reports, the period here is mandatory: if either date has fewer than
        ' its full 10 characters, the method stops.
        If dtpDataInicial.Text.Length <> 10 Or dtpDataFinal.Text.Length <> 10 Then
            MsgBox("Informe o período.", MsgBoxStyle.Information, "Atenção")
            Exit Sub
        End If

        Me.Enabled = False
        frmAguarde.Show(Me)

        ' Cada movimento com o sinal que tem no saldo da conta: adições (+), baixas (-),
        ' transferências recebidas (+) e enviadas (-). O saldo anterior soma os movimentos
        ' antes do período; o final, todos até o fim dele.
        If Consultar("SELECT mov.conta, coalesce((SELECT descricao FROM plano_contas WHERE plano_contas.id = mov.conta), '') as descricao, " & _
                     "sum(case when mov.data < p.ini then mov.valor else 0 end) as saldo_anterior, " & _
                     "sum(case when mov.data >= p.ini and mov.tipo = 'A' then mov.valor else 0 end) as adicoes, " & _
                     "sum(case when mov.data >= p.ini and mov.tipo = 'B' then -mov.valor else 0 end) as baixas, " & _
                     "sum(case when mov.data >= p.ini and mov.tipo = 'E' then mov.valor else 0 end) as transf_entrada, " & _
                     "sum(case when mov.data >= p.ini and mov.tipo = 'S' then -mov.valor else 0 end) as transf_saida, " & _
                     "sum(mov.valor) as saldo_final " & _
                     "FROM (SELECT conta, cast(concat(ano_imob, '-', mes_imob, '-', dia_imob) as date) as data, 'A' as tipo, valor_imob as valor " & _
                     "FROM imob WHERE transf <> 'S' and quantidade > 0 " & _
                     "UNION ALL SELECT conta, cast(concat(ano_baixa, '-', mes_baixa, '-', dia_baixa) as date), 'B', -valor_imob FROM baixa " & _
                     "UNION ALL SELECT conta_destino, cast(concat(ano_transf, '-', mes_transf, '-', dia_transf) as date), 'E', valor_imob FROM transferencia " & _
                     "UNION ALL SELECT conta_origem, cast(concat(ano_transf, '-', mes_transf, '-', dia_transf) as date), 'S', -valor_imob FROM transferencia) mov " & _
                     "JOIN (SELECT cast(? as date) as ini, cast(? as date) as fim) p " & _
                     "WHERE mov.data <= p.fim GROUP BY mov.conta ORDER BY mov.conta", rs, _
                     Format(dtpDataInicial.Value, "yyyy-MM-dd"), Format(dtpDataFinal.Value, "yyyy-MM-dd")) Then
            ' Worked example for one account: 1000 of movements before the period, plus an
            ' addition of 200 and a write-off of 50 within it. This gives saldo_anterior 1000,
            ' adicoes 200, baixas 50 (the stored -50 negated again) and saldo_final 1150. A
            ' transfer of 300 from one account to another adds 300 to the destination's
            ' transf_entrada and to the origin's transf_saida. Movements after the end date are
            ' excluded, and an account with no movement up to that date has no row.
            MostrarRelatorio(Me, rs, rs.RecordCount, "repMutacaoAis.rpt", "Relatório de Mutação do AIS", "Período referência: ", _
                             dtpDataInicial.Text & " a " & dtpDataFinal.Text)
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

    Private Sub frmRelMutacaoAis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        dtpDataInicial.Value = DateSerial(getAnoAtivo, getMesAtivo, 1)
        dtpDataFinal.Value = DateSerial(getAnoAtivo, getMesAtivo, Date.DaysInMonth(getAnoAtivo, getMesAtivo))
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub
End Class
