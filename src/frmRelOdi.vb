''' <summary>
''' Lists ODIs from imob with one description each, their number of assets and total asset value,
''' optionally for the single ODI typed by the user, and opens the result as a report through
''' MostrarRelatorio. The KeyDown handler closes the form on Escape, prints on Ctrl+P and turns
''' Enter into Tab.
''' </summary>
Public Class frmRelOdi

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        Dim rs As New ADODB.Recordset
        Dim sql As String
        Dim valores() As Object = {}

        Me.Enabled = False
        frmAguarde.Show(Me)

        sql = "select ib.odi, max(ib.descricao_odi) as descricao, count(*) as qtde_bens, sum(ib.valor_imob) as valor " & _
              "from imob ib"

        If txtOdi.Text <> "" Then
            ' The typed code goes in as a parameter. Without it, valores stays empty and every ODI
            ' is listed, with 'Todas' in the header.
            sql &= " where ib.odi = ?"
            valores = New Object() {txtOdi.Text}
        End If

        sql &= " group by ib.odi order by ib.odi"

        If Consultar(sql, rs, valores) Then
            MostrarRelatorio(Me, rs, rs.RecordCount, "repOdi.rpt", "Relatório de ODIs", "ODI: ", IIf(txtOdi.Text = "", "Todas", txtOdi.Text))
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
