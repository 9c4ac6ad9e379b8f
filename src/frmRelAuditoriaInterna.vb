''' <summary>
''' Prints the internal audit list of items whose quantidade differs from quantb. The click handler
''' starts from a fixed query and appends a parameterized clause for each filled box, adding its
''' value to valores in the same order. It then hands the recordset to MostrarRelatorio, with the
''' processing date from configuration as the header.
''' </summary>
Public Class frmRelAuditoriaInterna

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        Dim rs As New ADODB.Recordset
        Dim sql As String
        Dim valores As New List(Of Object)

        Me.Enabled = False
        frmAguarde.Show(Me)

        ' Bens em serviço, individuais e de massa, para a conferência física.
        sql = "SELECT conta, descricao_conta, odi, descricao_odi, forma_imobil, num_patrimonial as patrimonio, nome_uc as uc, " & _
              "descricao_uar, local_instalacao as local, (quantidade - quantb) as quant, valor_imob as valor, depreciacao as depre " & _
              "FROM imob WHERE quantidade <> quantb"
        If txtConta.Text <> "" Then
            sql &= " and conta = ?"
            valores.Add(txtConta.Text)
        End If
        If txtOdi.Text <> "" Then
            sql &= " and odi = ?"
            valores.Add(txtOdi.Text)
        End If
        ' O local é procurado em qualquer parte de local_instalacao.
        If txtLocal.Text <> "" Then
            ' The text is bound as a value and wrapped in % on the server, so SALA matches any
            ' location containing SALA. A % or _ typed in the box still acts as a LIKE wildcard.
            sql &= " and local_instalacao like concat('%', ?, '%')"
            valores.Add(txtLocal.Text)
        End If
        ' Sorted by location within account and ODI. The quant column is quantidade minus quantb,
        ' the part not yet written off.
        sql &= " ORDER BY conta, odi, local_instalacao, num_patrimonial"

        If Consultar(sql, rs, valores.ToArray()) Then
            MostrarRelatorio(Me, rs, rs.RecordCount, "repAuditoriaInterna.rpt", "Relatório de Auditoria Interna", "Data de processamento: ", _
                             getConfig("data_processamento"))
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
