Public Class frmRelUcUar

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        Dim rs As New ADODB.Recordset
        Dim sql As String
        Dim valores() As Object = {}

        Me.Enabled = False
        frmAguarde.Show(Me)

        ' As combinações Tipo de UC / UC (tipo de bem) / UAR que existem em imob.
        sql = "select ib.id_tipo_uc, max(ib.descricao_tipo_uc) as descricao_tipo_uc, " & _
              "ib.id_tipo_bem, max(ib.descricao_tipo_bem) as descricao_tipo_bem, " & _
              "ib.id_uar, max(ib.descricao_uar) as descricao_uar " & _
              "from imob ib"

        If txtTipUc.Text <> "" Then
            sql &= " where ib.id_tipo_uc = ?"
            ' The text is sent as a parameter rather than spliced into the SQL. Without it,
            ' valores stays empty and all types are listed.
            valores = New Object() {txtTipUc.Text}
        End If

        ' Grouping only on the ids keeps one row per combination even when the stored descriptions
        ' differ.
        sql &= " group by ib.id_tipo_uc, ib.id_tipo_bem, ib.id_uar order by ib.id_tipo_uc, ib.id_tipo_bem, ib.id_uar"

        If Consultar(sql, rs, valores) Then
            MostrarRelatorio(Me, rs, rs.RecordCount, "repUcUar.rpt", "Relatório Tipo de UC / UC / UAR", "Tipo de UC: ", IIf(txtTipUc.Text = "", "Todos", txtTipUc.Text))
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
