''' <summary>
''' Projects accumulated depreciation of assets in service for a chosen number of months, starting
''' at a chosen month, and sums it per group of account, UC type and A2. The result goes to
''' MostrarRelatorio as a typed dataset rather than a recordset. The click handler walks the
''' recordset in group order, adds one row per month for each new group and adds every asset into
''' those rows. DepreciacaoProjetada gives each asset's accumulated figure, and the start month
''' defaults to the active month on load.
''' </summary>
Public Class frmRelProjDepre

    ' Depreciação acumulada depois de "meses" cotas mensais (valor x taxa / 100 / 12) somadas à
    ' depreciação atual, nunca além do valor do bem. frmRelICPC usa a mesma conta.
    Friend Shared Function DepreciacaoProjetada(ByVal valor As Double, ByVal depre As Double, ByVal taxa As Double, ByVal meses As Integer) As Double
        ' Negative month counts are treated as zero, so months before the open month give just the
        ' current depreciation. For example, with value 1200, depreciation 100, rate 10 and 3
        ' months, the result is 100 + 3 × 10 = 130.
        Return Math.Min(valor, depre + Math.Max(meses, 0) * valor * taxa / 100 / 12)
    End Function

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        Dim rs As New ADODB.Recordset
        Dim ds As New dsProjDepre
        ' There is one slot per month. With zero months the array is empty, so no rows are added
        ' and the user gets the "nothing found" message.
        Dim linhas(CInt(numMeses.Value) - 1) As dsProjDepre.dtaProjDepreRow
        Dim aberto As Date = DateSerial(getAnoAtivo, getMesAtivo, 1)
        Dim inicio As Date = DateSerial(dtpMesAno.Value.Year, dtpMesAno.Value.Month, 1)
        Dim grupo, chave As String

        Me.Enabled = False
        frmAguarde.Show(Me)

        ' Bens em serviço, na ordem dos grupos conta / tipo de UC / A2.
        If Consultar("SELECT coalesce(conta, '') as conta, coalesce(id_tipo_uc, 0) as uc, coalesce(id_a2, 0) as id_a2, " & _
                     "coalesce(descricao_tipo_uc, '') as descricao, valor_imob, quantidade, quantb, depreciacao, taxa_depreciacao " & _
                     "FROM imob WHERE quantidade <> quantb ORDER BY conta, uc, id_a2", rs) Then
            grupo = Nothing
            Do While Not rs.EOF
                ' Cada grupo novo ganha uma linha por mês, que recebe a soma dos bens do grupo.
                chave = rs.Fields("conta").Value & "|" & rs.Fields("uc").Value & "|" & rs.Fields("id_a2").Value
                ' grupo starts as Nothing, which never equals a key containing the '|' separators,
                ' so the first record always opens a group. Grouping relies on the ORDER BY
                ' matching this key; otherwise one group would be split into several.
                If chave <> grupo Then
                    grupo = chave
                    For i As Integer = 0 To linhas.Length - 1
                        linhas(i) = ds.dtaProjDepre.AdddtaProjDepreRow(rs.Fields("conta").Value, rs.Fields("descricao").Value, 0, 0, 0, 0, _
                                                                      rs.Fields("uc").Value, Format(inicio.AddMonths(i), "MM/yyyy"), rs.Fields("id_a2").Value)
                    Next
                End If
                For i As Integer = 0 To linhas.Length - 1
                    linhas(i).valor += rs.Fields("valor_imob").Value
                    linhas(i).quant += rs.Fields("quantidade").Value
                    linhas(i).quantb += rs.Fields("quantb").Value
                    ' O mês aberto (data de processamento) é o primeiro ainda sem depreciação.
                    linhas(i).depre += DepreciacaoProjetada(rs.Fields("valor_imob").Value, rs.Fields("depreciacao").Value, rs.Fields("taxa_depreciacao").Value, _
                                                            DateDiff(DateInterval.Month, aberto, inicio.AddMonths(i)) + 1)
                Next
                rs.MoveNext()
            Loop
            rs.Close()

            MostrarRelatorio(Me, ds, ds.dtaProjDepre.Rows.Count, "repProjDepre.rpt", "Relatório de Projeção de Depreciação", "Período: ", _
                             Format(inicio, "MM/yyyy") & " a " & Format(inicio.AddMonths(linhas.Length - 1), "MM/yyyy"))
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

    Private Sub frmRelProjDepre_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        dtpMesAno.Value = DateSerial(getAnoAtivo, getMesAtivo, 1)
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub
End Class
