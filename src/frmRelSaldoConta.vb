Imports CrystalDecisions.CrystalReports.Engine

Public Class frmRelSaldoConta
    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click

        Dim rst As New ADODB.Recordset
        Dim cryRpt As New ReportDocument
        Dim sql As String = ""
        Dim tamMascara As Integer = 0



        Try
            ' The mask length counts only the characters that are not '*'. If reading or
            ' processing the setting throws, 14 is used instead.
            tamMascara = Replace(getConfig("empresa.mascara_conta"), "*", "").Length
        Catch ex As Exception
            tamMascara = 14
        End Try

        ' The form stays disabled while the wait form is shown. The Finally block re-enables it,
        ' closes the wait form and closes the recordset, even if the query or report throws.
        Me.Enabled = False


        frmAguarde.Show(Me)

        Try
            ' The mask length is sent as a constant column so the report can read it. The period
            ' key is built from the picker text: its last four characters are the year and its
            ' first two are the month.
            sql = "SELECT conta, saldocz, tipoconta, " & tamMascara & " as tamanho_mascara, ano, mes, dia, aut, debncz, trim(plano_contas.descricao) as descricao " & _
                " FROM razao " & _
                " left join plano_contas on (razao.conta like concat(left(plano_contas.id, 9),'%')) " & _
                    " WHERE concat(ano, mes) <= '" & Microsoft.VisualBasic.Right(dtpMesAno.Text, 4) & Microsoft.VisualBasic.Left(dtpMesAno.Text, 2) & "' and saldocz > 0 " & _
                    " and aut in (select max(rz.aut) from razao rz where razao.conta = rz.conta and concat(ano, mes) <= '" & Microsoft.VisualBasic.Right(dtpMesAno.Text, 4) & Microsoft.VisualBasic.Left(dtpMesAno.Text, 2) & "' )"

            sql = sql & " ORDER BY conta, ano desc, mes desc, dia desc, aut desc"
            If Consultar(sql, rst) Then


                ' The report is loaded only when rows exist; otherwise the user gets a message.
                If rst.RecordCount > 0 Then
                    cryRpt.Load(caminhoRel & "\rel\repSaldoConta.rpt")
                    cryRpt.SetDataSource(rst)
                    cryRpt.Subreports.Item("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("", ""))
                    cryRpt.SetParameterValue("pTitulo", "Relatório Saldo das Contas Controladas pelo Razão Aux.")
                    cryRpt.SetParameterValue("pLabel", "Mês/Ano: ")
                    cryRpt.SetParameterValue("pDescricao", dtpMesAno.Text)

                    Dim tela As New frmRelatorio
                    tela.cryRpt = cryRpt
                    tela.Show(Me)


                Else
                    MsgBox("Nenhum resultado encontrado ", MsgBoxStyle.Information, "Atenção")

                End If
            End If

        Finally
        Me.Enabled = True

        frmAguarde.Close()
        rst.Close()
        End Try

    End Sub

    Private Sub btFechar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub ExecutarKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Keys.P Then
            btImprimir.PerformClick()
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter moves focus to the next control.
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub frmRelSaldoConta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim dataProc As String = getConfig("data_processamento")
        Dim mes As String = ""
        Dim ano As String


        ano = Mid(dataProc, 7, 4)
        ' The picker defaults to the month before the processing date, with the month at
        ' characters 4–5 and the year at 7–10. A month of "01" gives 0, which wraps to 12 and
        ' lowers the year by one.
        mes = Mid(dataProc, 4, 2) - 1
        If mes = 0 Then
            mes = "12"
            ano = ano - 1
        Else
            mes = Mid(dataProc, 4, 2) - 1
        End If

        dtpMesAno.Value = mes & "/" & ano

    End Sub
End Class
