Public Class frmRelTotAdContas

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        Dim rs As New ADODB.Recordset
        Dim valores As New List(Of Object)
        Dim sql As String

        Me.Enabled = False
        frmAguarde.Show(Me)

        ' Adições são os bens que não vieram de transferência e têm quantidade; por conta, o
        ' número de bens, a quantidade e o valor dos adquiridos no período.
        sql = "select ib.conta, max(ib.descricao_conta) as descricao, count(*) as qtd_bens, " & _
              "sum(ib.quantidade) as quantidade, sum(ib.valor_imob) as valor " & _
              "from imob ib where ib.transf <> 'S' and ib.quantidade > 0"

        ' O período só filtra quando as duas datas estão completas.
        If dtpDataInicial.Text.Length = 10 And dtpDataFinal.Text.Length = 10 Then
            sql &= " and cast(concat(ib.ano_imob, '-', ib.mes_imob, '-', ib.dia_imob) as date) BETWEEN ? AND ?"
            valores.Add(Format(dtpDataInicial.Value, "yyyy-MM-dd"))
            valores.Add(Format(dtpDataFinal.Value, "yyyy-MM-dd"))
        End If

        sql &= " group by ib.conta order by ib.conta"

        If Consultar(sql, rs, valores.ToArray()) Then
            MostrarRelatorio(Me, rs, rs.RecordCount, "repTotAdContas.rpt", "Relatório Total de Adições por Conta", _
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

    Private Sub frmRelTotAdContas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' O período padrão é o mês ativo inteiro.
        dtpDataInicial.Value = DateSerial(getAnoAtivo, getMesAtivo(), 1)
        dtpDataFinal.Value = DateSerial(getAnoAtivo, getMesAtivo(), Date.DaysInMonth(getAnoAtivo, getMesAtivo()))
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub
End Class
