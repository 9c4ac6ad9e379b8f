''' <summary>
''' Prints the PIS/PASEP depreciation report. The click handler builds a grouped query over imob,
''' optionally limited by the initial date, runs it through Consultar and hands the recordset to
''' MostrarRelatorio. While that runs, the form is disabled and frmAguarde is shown, and both are
''' undone at the end. Load sets the default date and the active month/year label, which the report
''' header reuses.
''' </summary>
Public Class frmDeprePisPasep

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        Dim rs As New ADODB.Recordset
        Dim sql As String
        Dim valores As New List(Of Object)

        Me.Enabled = False
        frmAguarde.Show(Me)

        ' Cota de depreciação do mês ativo dos bens em serviço, por conta e ODI.
        sql = "select ib.conta, max(ib.descricao_conta) as descricaoPlano, " & _
              "ib.odi, max(ib.descricao_odi) as descricaoOdi, count(*) as bens, " & _
              "sum(ib.valor_imob) as valor, sum(ib.cota_depreciacao) as cota " & _
              "from imob ib where ib.quantidade <> ib.quantb"

        ' Só os bens imobilizados a partir da data informada (crédito de PIS/PASEP).
        If dtpDataInicial.Text.Length = 10 Then
            ' The filter is added only when the picker text has its full 10 characters. The item's
            ' year, month and day columns are joined and cast to a date, so they compare with the
            ' bound yyyy-MM-dd string.
            sql &= " and cast(concat(ib.ano_imob, '-', ib.mes_imob, '-', ib.dia_imob) as date) >= ?"
            valores.Add(Format(dtpDataInicial.Value, "yyyy-MM-dd"))
        End If

        sql &= " group by ib.conta, ib.odi order by ib.conta, ib.odi"

        ' Grouping by conta and odi uses max() to give one description per group. The recordset is
        ' closed only when Consultar returns True; on False no report is shown.
        If Consultar(sql, rs, valores.ToArray) Then
            MostrarRelatorio(Me, rs, rs.RecordCount, "repDeprePisPasep.rpt", "Relatório de Depreciação PIS/PASEP", _
                             "Mês/Ano: ", lblMesAno.Text & " - bens imobilizados a partir de " & dtpDataInicial.Text)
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

    Private Sub frmDeprePisPasep_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' 01/05/2004: início do crédito de PIS/PASEP sobre a depreciação.
        dtpDataInicial.Value = DateSerial(2004, 5, 1)
        lblMesAno.Text = getMesAtivo() & "/" & getAnoAtivo()
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub
End Class
