''' <summary>
''' Prints individual items whose quantidade differs from quantb, with their lotação and its
''' responsavel, optionally for one lotação. The click handler builds the query, binds the lotação
''' filter when one is given, and passes the recordset to MostrarRelatorio. The header shows the
''' chosen lotação, or Todas when none is given.
''' </summary>
Public Class frmRelEquipGerLotResp

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        Dim rs As New ADODB.Recordset
        Dim sql As String
        Dim valores As New List(Of Object)

        Me.Enabled = False
        frmAguarde.Show(Me)

        ' Bens individuais em serviço com a lotação em que estão e o seu responsável.
        sql = "select lt.id_lotacao as idLotacao, lt.descricao as descricaoLotacao, lt.responsavel, " & _
              "ib.num_patrimonial as patrimonio, ib.nome_uc as uc, ib.id_tipo_uc as idTuc, " & _
              "ib.descricao_tipo_uc as descricaoTuc, ib.conta, ib.odi, ib.local_instalacao as local, " & _
              "ib.quantidade as quant, ib.valor_imob as valor, ib.depreciacao as depre " & _
              "from imob ib inner join lotacao lt on (lt.id_lotacao = ib.id_lotacao) " & _
              "where ib.quantidade <> ib.quantb and ib.forma_imobil <> 'M'"

        ' This is an exact match on the item's id_lotacao. The inner join already drops items
        ' whose id_lotacao has no row in lotacao.
        If txtLotacao.Text <> "" Then
            sql &= " and ib.id_lotacao = ?"
            valores.Add(txtLotacao.Text)
        End If

        ' Rows are grouped by lotação first, then by asset number, id and sequencia within it.
        sql &= " order by lt.id_lotacao, ib.num_patrimonial, ib.id, ib.sequencia"

        If Consultar(sql, rs, valores.ToArray) Then
            MostrarRelatorio(Me, rs, rs.RecordCount, "repEquipGerLotResp.rpt", "Relatório de Equipamento Geral (Lotação/Responsável)", _
                             "Lotação: ", IIf(txtLotacao.Text = "", "Todas", txtLotacao.Text))
            rs.Close()
        End If

        Me.Enabled = True
        frmAguarde.Close()
    End Sub

    ''' <summary>
    ''' Escape closes, Ctrl+P prints through the button, and Enter moves the focus as Tab would.
    ''' </summary>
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
