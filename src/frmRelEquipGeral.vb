''' <summary>
''' Prints a summary of individual items whose quantidade differs from quantb. It gives one row per
''' UC type, with the item count and the summed quantity, value and depreciation, optionally for one
''' account, and hands the result to MostrarRelatorio.
''' </summary>
Public Class frmRelEquipGeral

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        Dim rs As New ADODB.Recordset
        Dim sql As String
        Dim valores As New List(Of Object)

        Me.Enabled = False
        frmAguarde.Show(Me)

        ' Bens individuais em serviço somados por tipo de UC; os bens de massa ficam de fora.
        sql = "select ib.id_tipo_uc as idTuc, max(ib.descricao_tipo_uc) as descricaoTuc, " & _
              "count(*) as bens, sum(ib.quantidade) as quant, " & _
              "sum(ib.valor_imob) as valor, sum(ib.depreciacao) as depre " & _
              "from imob ib where ib.quantidade <> ib.quantb and ib.forma_imobil <> 'M'"

        ' This is the only filter. An empty box means all accounts, and the header then shows
        ' Todas.
        If txtConta.Text <> "" Then
            sql &= " and ib.conta = ?"
            valores.Add(txtConta.Text)
        End If

        ' Grouping is by id_tipo_uc alone, so max() gives one description per group. For example,
        ' three items of one type give bens 3 and the sum of their three values.
        sql &= " group by ib.id_tipo_uc order by ib.id_tipo_uc"

        If Consultar(sql, rs, valores.ToArray) Then
            MostrarRelatorio(Me, rs, rs.RecordCount, "repEquipGeral.rpt", "Relatório de Equipamento Geral Sintético", _
                             "Conta: ", IIf(txtConta.Text = "", "Todas", txtConta.Text))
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
