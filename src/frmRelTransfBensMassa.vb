' Lists the transferencia rows for the month and year set in dtpMesAno as a Crystal report titled
' for mass asset transfers. It follows the same sequence as the other report forms: disable the
' form, show the wait window, query through Consultar, load the .rpt and its header subreport, and
' pass the report to frmRelatorio. Its Finally block restores the form.
Imports CrystalDecisions.CrystalReports.Engine

Public Class frmRelTransfBensMassa

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        Dim objRpt As New ReportDocument
        Dim strSQL As String
        Dim rst As New ADODB.Recordset

        Me.Enabled = False
        frmAguarde.Show(Me)

        Try
        strSQL = "SELECT * FROM transferencia "
        ' The filter value is year then month, cut from the picker text: for text mm/yyyy, Right 4
        ' gives yyyy and Left 2 gives mm, yielding yyyymm. This assumes the text starts with a
        ' two-digit month and ends with a four-digit year.
        strSQL = strSQL & " WHERE concat(ano_transf, mes_transf) = '" & Strings.Right(dtpMesAno.Text, 4) & Strings.Left(dtpMesAno.Text, 2) & "'"
        ' Rows are grouped by sequencia_transf and kept in ordem_transf order within each group.
        strSQL = strSQL & " ORDER BY sequencia_transf, ordem_transf"

        If Consultar(strSQL, rst) = True Then
            If rst.RecordCount > 0 Then

                objRpt.Load(caminhoRel & "\rel\repTransfBensMassa.rpt")
                objRpt.SetDataSource(rst)

                objRpt.Subreports.Item("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("", ""))

                objRpt.SetParameterValue("pTitulo", "Relatório de Transferências de Bens de Massa")
                objRpt.SetParameterValue("pLabel", "Mês/Ano: ")

                ' The picker text is shown unchanged as the header description.
                objRpt.SetParameterValue("pDescricao", dtpMesAno.Text)

                Dim frm As New frmRelatorio
                frm.cryRpt = objRpt
                frm.Show(Me)
            Else
                MsgBox("Nenhum resultado encontrado ", MsgBoxStyle.Information, "Atenção")
            End If

        End If

        Finally
        ' This runs on every path, so the form is re-enabled even when loading the report throws.
        Me.Enabled = True
        frmAguarde.Close()
        rst.Close()
        End Try

    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub ExecutarKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.Control = True And e.KeyCode = Keys.P Then
            btImprimir.PerformClick()
        ElseIf e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub frmRelTransfBensMassa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The picker starts on the active month and year, assigned as month/year text and
        ' converted to the picker's value.
        dtpMesAno.Value = getMesAtivo() & "/" & getAnoAtivo()
    End Sub
End Class
