''' <summary>
''' Prints every UC type from cad_tipo_uc with its two depreciation rates, ordered by id, through
''' MostrarRelatorio with no filter, so the header label and description are blank. Escape closes
''' the form, Ctrl+P prints and Enter moves to the next control.
''' </summary>
Public Class frmRelTipoUc

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        Dim rs As New ADODB.Recordset

        Me.Enabled = False
        frmAguarde.Show(Me)

        If Consultar("select id_tipo_uc, descricao, tx_depre, tx_depre69 from cad_tipo_uc order by id_tipo_uc", rs) Then
            MostrarRelatorio(Me, rs, rs.RecordCount, "repTipoUc.rpt", "Relatório de Tipos de UC", "", "")
            ' This runs only when the query succeeded; on failure Consultar has already shown the
            ' error.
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
