Public Class frmRelTotalConta

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        Dim rs As New ADODB.Recordset
        Dim sql As String
        Dim valores() As Object = {}
        Dim descricao As String = "Todos"

        Me.Enabled = False
        frmAguarde.Show(Me)

        sql = "select ib.conta, ib.descricao_conta as descricaoConta, ib.odi, ib.descricao_odi as descricaoOdi, " & _
              "count(*) as qtde_bens, sum(ib.quantidade) as quant, " & _
              "sum(ib.valor_imob) as valor, sum(ib.depreciacao) as depre " & _
              "from imob ib"

        ' O período de imobilização só vale com as duas datas completas; BETWEEN inclui as duas.
        If dtpDataInicial.Text.Length = 10 And dtpDataFinal.Text.Length = 10 Then
            ' The acquisition date is rebuilt from its year, month and day columns and compared
            ' with the two dates sent as yyyy-MM-dd. The start date comes first, matching the
            ' order of the two '?' marks.
            sql &= " where cast(concat(ib.ano_imob, '-', ib.mes_imob, '-', ib.dia_imob) as date) between ? and ?"
            valores = New Object() {Format(dtpDataInicial.Value, "yyyy-MM-dd"), Format(dtpDataFinal.Value, "yyyy-MM-dd")}
            descricao = dtpDataInicial.Text & " a " & dtpDataFinal.Text
        End If

        ' Both descriptions are in the GROUP BY, so an account or ODI stored with differing
        ' descriptions yields separate rows.
        sql &= " group by ib.conta, ib.descricao_conta, ib.odi, ib.descricao_odi order by ib.conta, ib.odi"

        If Consultar(sql, rs, valores) Then
            MostrarRelatorio(Me, rs, rs.RecordCount, "repTotalContaOdiPeriodo.rpt", "Total por Conta e ODI", "Período de imobilização: ", descricao)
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

    Private Sub frmRelTotalConta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' O período padrão é o mês ativo inteiro.
        dtpDataInicial.Value = DateSerial(getAnoAtivo(), getMesAtivo(), 1)
        ' DaysInMonth gives the last day of the month, for example 29 for February of a leap year.
        dtpDataFinal.Value = DateSerial(getAnoAtivo(), getMesAtivo(), Date.DaysInMonth(getAnoAtivo(), getMesAtivo()))
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub
End Class
