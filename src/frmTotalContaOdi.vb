''' <summary>
''' Totals assets in service per account and, inside each account, per ODI or per UC type as chosen
''' by a radio button. It shows them through MostrarRelatorio, with the choice in both the title and
''' the header.
''' </summary>
Public Class frmTotalContaOdi

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        Dim rs As New ADODB.Recordset
        Dim sql As String
        Dim codigo As String = "ib.odi"
        Dim descricao As String = "ib.descricao_odi"
        Dim agrupamento As String = "ODI"

        Me.Enabled = False
        frmAguarde.Show(Me)

        ' A opção escolhe a segunda quebra dentro da conta: ODI ou Tipo de UC.
        If rbTipoUc.Checked Then
            ' codigo and descricao are column names spliced into SELECT, GROUP BY and ORDER BY, so
            ' only these two fixed pairs ever reach the SQL.
            codigo = "ib.id_tipo_uc"
            descricao = "ib.descricao_tipo_uc"
            agrupamento = "Tipo de UC"
        End If

        ' Só os bens em serviço (quantidade diferente da quantidade baixada).
        sql = "select ib.conta, ib.descricao_conta as descricaoConta, " & _
              codigo & " as codigo, " & descricao & " as descricao, " & _
              "sum(ib.quantidade) as quant, sum(ib.quantb) as quantb, " & _
              "sum(ib.valor_imob) as valor, sum(ib.depreciacao) as depre " & _
              "from imob ib where ib.quantidade <> ib.quantb " & _
              "group by ib.conta, ib.descricao_conta, " & codigo & ", " & descricao & _
              " order by ib.conta, " & codigo

        ' There is no coalesce on quantb here, so a row whose quantb is NULL fails the <> test and
        ' is left out.
        If Consultar(sql, rs) Then
            ' The same .rpt serves both groupings because the columns are aliased codigo and
            ' descricao.
            MostrarRelatorio(Me, rs, rs.RecordCount, "repTotalContaOdi.rpt", "Totais por Conta e " & agrupamento, "Agrupamento: ", agrupamento)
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

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub
End Class
