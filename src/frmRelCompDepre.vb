' Builds a depreciation report for a chosen month and year and opens it in a viewer form. On load,
' the month picker is set to the month before the configured processing date. The print button
' queries either asset rows (detailed mode) or ledger entries for that month. It then loads the
' matching Crystal Reports template, binds the recordset and the standard header subreport, and
' hands the report to frmRelatorio. While this runs, the form is disabled behind a wait dialog,
' and both are restored in a Finally block.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports ADODB

Public Class frmRelCompDepre

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        Dim cryRpt As New ReportDocument
        Dim tamanho As Integer
        Dim strSQL As String = ""
        Dim rs As New Recordset
        tamanho = 0

        Try
            tamanho = Replace(getConfig("empresa.mascara_conta"), ".", "").Length
        Catch ex As Exception
            tamanho = 14
        End Try

        Me.Enabled = False
        frmAguarde.Show(Me)

        Try
        If chkOdi.Checked = True Then
            ' Detailed mode filters only on the transfer flag and a positive depreciation quota,
            ' not on the picker's month.
            strSQL = "SELECT conta, odi, cota_depreciacao, transf FROM imob WHERE transf = 'S' and cota_depreciacao > 0 ORDER BY conta, odi"
        Else
            ' Month and year come from the first two and last four characters of the picker text.
            ' The second union branch adds one row per desp for accounts whose seventh character
            ' is '5'. Columns match by position, so desp fills conta, summed crencz lands in
            ' debncz and summed debncz lands in crencz.
            strSQL = "SELECT conta, hist, debncz, crencz, tipoconta, " & _
            tamanho & " as tamanho_mascara, desp  FROM razao WHERE mes = '" & Microsoft.VisualBasic.Left(dtpMesAno.Text, 2) & _
            "' AND ano = '" & Microsoft.VisualBasic.Right(dtpMesAno.Text, 4) & "' AND hist in ('Depreciacao do mes', 'amortizacao do mes') " & _
                "UNION ALL     " & _
                    "select razao2.desp, razao2.hist, sum(razao2.crencz) as crencz, sum(razao2.debncz) as debncz, 'D', " & _
                            tamanho & " as tamanho_mascara, razao2.desp     " & _
                    "from razao razao2     " & _
                    "WHERE razao2.mes = '" & Microsoft.VisualBasic.Left(dtpMesAno.Text, 2) & "'     " & _
                    "AND razao2.ano = '" & Microsoft.VisualBasic.Right(dtpMesAno.Text, 4) & "'     " & _
                    "AND mid(razao2.conta,7,1) = '5'     " & _
                    "AND razao2.hist in ('Depreciacao do mes', 'amortizacao do mes')     " & _
                    "group by razao2.desp " & _
                    "ORDER BY conta, desp"
        End If

        If Consultar(strSQL, rs) Then
            ' With zero rows, only a message is shown and no report opens.
            If rs.RecordCount > 0 Then
                If chkOdi.Checked = True Then
                    cryRpt.Load(caminhoRel & "\rel\repCompDepreDetalhado.rpt")
                    cryRpt.SetDataSource(rs)
                    cryRpt.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("", ""))
                    cryRpt.SetParameterValue("pTitulo", "Relatório Comprovante de Depreciação (Detalhado por ODI)")
                    cryRpt.SetParameterValue("pLabel", "Mês/Ano: ")
                    cryRpt.SetParameterValue("pDescricao", dtpMesAno.Text)
                Else
                    cryRpt.Load(caminhoRel & "\rel\repCompDepre.rpt")
                    cryRpt.SetDataSource(rs)
                    cryRpt.Subreports("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("", ""))
                    cryRpt.SetParameterValue("pTitulo", "Relatório Comprovante de Depreciação")
                    cryRpt.SetParameterValue("pLabel", "Mês/Ano: ")
                    cryRpt.SetParameterValue("pDescricao", dtpMesAno.Text)
                End If

                ' The loaded report object is passed to the viewer form, which is shown owned by
                ' this form.
                Dim objFrmRel As New frmRelatorio
                objFrmRel.cryRpt = cryRpt
                objFrmRel.Show(Me)
            Else
                MsgBox("Nenhum resultado encontrado", vbInformation, "Atenção")
            End If
        End If
        Finally
        Me.Enabled = True
        frmAguarde.Close()
        rs.Close()
        End Try
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub ExecutarKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.Control = True And e.KeyCode = Keys.P Then
            ' Ctrl+P runs the same path as clicking print, and Enter below sends TAB to move
            ' focus.
            btImprimir.PerformClick()
        ElseIf e.KeyCode = Keys.Enter Then
            Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub frmRelCompDepre_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim dtmAux As String = getConfig("data_processamento")
        Dim mes As String = ""
        Dim ano As String
        ' The processing date is read as day/month/year text, with the month at position 4 and the
        ' year at 7. A month of 01 in year Y becomes 0, which rolls over to month 12 of year Y-1.
        ano = Mid(dtmAux, 7, 4)
        mes = Mid(dtmAux, 4, 2) - 1
        If mes = 0 Then
            mes = "12"
            ano = ano - 1
        Else
            mes = Mid(dtmAux, 4, 2) - 1
        End If

        mes = Formatar(mes, "##", True)

        ' The picker is set to the first day of the computed month.
        dtpMesAno.Value = DateSerial(ano, mes, 1)
    End Sub
End Class
