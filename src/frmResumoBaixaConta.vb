''' <summary>
''' Summarizes rows of the baixa table per account (count, value and depreciation), optionally for a
''' period of baixa dates, and shows them through MostrarRelatorio. On load the period is preset to
''' the whole active month.
''' </summary>
Public Class frmResumoBaixaConta

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        Dim rs As New ADODB.Recordset
        Dim valores As New List(Of Object)
        Dim sql As String

        Me.Enabled = False
        frmAguarde.Show(Me)

        ' Por conta da baixa, o número de baixas e o valor e a depreciação baixados no período.
        sql = "select baixa.conta, coalesce(max(ib.descricao_conta), '') as descricao, count(*) as qtd_baixas, " & _
              "sum(baixa.valor_imob) as valor, sum(baixa.depreciacao) as depre " & _
              "from baixa left join imob ib on (ib.id = baixa.id and ib.sequencia = baixa.sequencia) where true"

        ' O período só filtra quando as duas datas estão completas.
        If dtpDataInicial.Text.Length = 10 And dtpDataFinal.Text.Length = 10 Then
            ' The 'where true' in the base query lets this filter be appended with ' and '. The
            ' date is rebuilt from the baixa year, month and day columns and compared with
            ' yyyy-MM-dd parameters in start, end order.
            sql &= " and cast(concat(baixa.ano_baixa, '-', baixa.mes_baixa, '-', baixa.dia_baixa) as date) BETWEEN ? AND ?"
            valores.Add(Format(dtpDataInicial.Value, "yyyy-MM-dd"))
            valores.Add(Format(dtpDataFinal.Value, "yyyy-MM-dd"))
        End If

        ' Grouping is by baixa.conta, so a baixa with no matching imob row still counts, with its
        ' description coalesced to ''.
        sql &= " group by baixa.conta order by baixa.conta"

        If Consultar(sql, rs, valores.ToArray()) Then
            ' The label always shows both date texts, even when they are incomplete and no period
            ' filter was applied.
            MostrarRelatorio(Me, rs, rs.RecordCount, "repResumoBaixaConta.rpt", "Relatório Resumo de Baixas por Conta", _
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

    Private Sub frmResumoBaixaConta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' O período padrão é o mês ativo inteiro.
        dtpDataInicial.Value = DateSerial(getAnoAtivo, getMesAtivo(), 1)
        dtpDataFinal.Value = DateSerial(getAnoAtivo, getMesAtivo(), Date.DaysInMonth(getAnoAtivo, getMesAtivo()))
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub
End Class
