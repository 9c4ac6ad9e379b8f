''' <summary>
''' Totals assets in service per account and shows them through MostrarRelatorio. For the active
''' month it uses current values from imob; for any other chosen month it uses the values
''' imob_historico recorded for that month. The alias t decides which table supplies quantity,
''' quantb, value and depreciation, while account and description always come from imob.
''' </summary>
Public Class frmTotalConta

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        Dim rs As New ADODB.Recordset
        Dim sql As String
        Dim origem As String = "imob ib"
        Dim t As String = "ib"
        Dim valores() As Object = {}

        Me.Enabled = False
        frmAguarde.Show(Me)

        ' Mês ativo: valores atuais de imob. Outro mês: as linhas de imob_historico daquele mês
        ' (a regra de frmRelBensIndividuais).
        If Format(dtpMesAno.Value, "yyyyMM") <> getAnoAtivo() & getMesAtivo() Then
            origem &= " inner join imob_historico ih on (ib.id = ih.id and ib.sequencia = ih.sequencia" & _
                      " and ih.mes_depre = ? and ih.ano_depre = ?)"
            t = "ih"
            ' Month comes first, then year, matching the order of mes_depre and ano_depre in the
            ' join.
            valores = New Object() {Format(dtpMesAno.Value, "MM"), Format(dtpMesAno.Value, "yyyy")}
        End If

        ' Só os bens em serviço (quantidade diferente da quantidade baixada).
        sql = "select ib.conta, ib.descricao_conta as descricao, " & _
              "sum(" & t & ".quantidade) as quant, sum(coalesce(" & t & ".quantb, 0)) as quantb, " & _
              "sum(" & t & ".valor_imob) as valor, sum(" & t & ".depreciacao) as depre " & _
              "from " & origem & _
              " where " & t & ".quantidade <> coalesce(" & t & ".quantb, 0)" & _
              " group by ib.conta, ib.descricao_conta order by ib.conta"

        If Consultar(sql, rs, valores) Then
            MostrarRelatorio(Me, rs, rs.RecordCount, "repTotalConta.rpt", "Totais por Conta", "Mês/Ano: ", Format(dtpMesAno.Value, "MM/yyyy"))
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

    Private Sub frmTotalConta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Day 1 of the active month, so the yyyyMM comparison treats the default as the active
        ' month.
        dtpMesAno.Value = DateSerial(getAnoAtivo(), getMesAtivo(), 1)
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub
End Class
