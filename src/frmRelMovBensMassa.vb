''' <summary>
''' Prints movements of mass items. Additions come from imob, skipping rows with transf S and
''' non-positive quantities. Write-offs come from baixa and carry the written-off quantity and the
''' account and ODI stored on the baixa row. UNION ALL merges both into one derived table mov with a
''' common date, type, quantity and value. The click handler builds the optional period clause
''' first, so its two dates are the only bound values. Load sets the period to the whole active
''' month.
''' </summary>
Public Class frmRelMovBensMassa

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        Dim rs As New ADODB.Recordset
        Dim periodo As String = ""
        Dim valores As New List(Of Object)

        Me.Enabled = False
        frmAguarde.Show(Me)

        ' O período vale só com as duas datas completas, para adições e baixas.
        If dtpDataInicial.Text.Length = 10 And dtpDataFinal.Text.Length = 10 Then
            ' The bounds are compared with the merged mov.data, so the same inclusive range picks
            ' additions by acquisition date and write-offs by write-off date. The outer WHERE true
            ' lets this clause begin with and; without it, every movement is listed.
            periodo = " and mov.data BETWEEN ? AND ?"
            valores.Add(Format(dtpDataInicial.Value, "yyyy-MM-dd"))
            valores.Add(Format(dtpDataFinal.Value, "yyyy-MM-dd"))
        End If

        ' Bens de massa: adições (data do bem) e baixas (data da baixa, quantidade baixada).
        If Consultar("SELECT mov.* FROM (" & _
                     "SELECT conta, odi, cast(concat(ano_imob, '-', mes_imob, '-', dia_imob) as date) as data, 'Adição' as tipo, " & _
                     "num_patrimonial as patrimonio, descricao_uar, quantidade as quant, valor_imob as valor " & _
                     "FROM imob WHERE forma_imobil = 'M' and transf <> 'S' and quantidade > 0 " & _
                     "UNION ALL SELECT b.conta, b.odi, cast(concat(b.ano_baixa, '-', b.mes_baixa, '-', b.dia_baixa) as date), 'Baixa', " & _
                     "ib.num_patrimonial, ib.descricao_uar, b.quantb, b.valor_imob " & _
                     "FROM baixa b INNER JOIN imob ib ON (ib.id = b.id and ib.sequencia = b.sequencia) WHERE ib.forma_imobil = 'M') mov " & _
                     "WHERE true" & periodo & " ORDER BY mov.conta, mov.odi, mov.data, mov.tipo", rs, valores.ToArray()) Then
            MostrarRelatorio(Me, rs, rs.RecordCount, "repMovBensMassa.rpt", "Relatório de Movimentação de Bens de Massa", "Período referência: ", _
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

    Private Sub frmRelMovBensMassa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        dtpDataInicial.Value = DateSerial(getAnoAtivo, getMesAtivo, 1)
        dtpDataFinal.Value = DateSerial(getAnoAtivo, getMesAtivo, Date.DaysInMonth(getAnoAtivo, getMesAtivo))
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub
End Class
