' Builds a Crystal Reports view of imob rows that are marked as transferred, whose quantidade
' differs from quantb and whose valor_imob equals depreciacao, and opens it in a frmRelatorio
' window. The print handler reads a config value and picks report type 1 or 2 from the radio
' buttons. It then queries through Consultar, loads repUcTotDepre.rpt and fills the header
' subreport and the parameters. Its Finally block restores the form whatever path is taken.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class frmRelTotDepre

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        Dim objRpt As New ReportDocument
        Dim strSQL, strDescTipoRel As String
        Dim rst As New ADODB.Recordset
        Dim intIndCorrigirDePara As Integer = 0
        Dim intTipRel As Integer = 0

        strDescTipoRel = ""
        ' Disabling the form while frmAguarde is shown keeps a second print from starting; the
        ' Finally block undoes both.
        Me.Enabled = False
        frmAguarde.Show(Me)

        Try
        '@ Pega as configuração se haverá a correção de uc de para uc
        intIndCorrigirDePara = getConfig("indice_correc")

        ' intTipRel becomes pTipRel, 1 for rdbOriginal and 2 otherwise, so the report can tell the
        ' two modes apart; the chosen radio text becomes the first line of pDescricao.
        If rdbOriginal.Checked = True Then
            strDescTipoRel = rdbOriginal.Text & vbNewLine
            intTipRel = 1
        Else
            strDescTipoRel = rdbCmc.Text & vbNewLine
            intTipRel = 2
        End If

        ' The second line of the description is the active month and year joined by a slash,
        ' matching the second line of pLabel.
        strDescTipoRel = strDescTipoRel & getMesAtivo() & "/" & getAnoAtivo

        ' The constant '0' columns and the tuc rates fill fields the report layout reads. Because
        ' of the left join, rows with no matching cad_tipo_uc still appear, with null depre2 and
        ' depre3. Rows come sorted by conta, then id_tipo_uc.
        strSQL = "SELECT ib.conta, " _
                    & " ib.descricao_tipo_uc  as descricao, " _
                    & "ib.valor_imob as valor, " _
                    & "ib.quantidade as quant, " _
                    & " ib.quantb, " _
                    & "ib.depreciacao as depre, " _
                    & "ib.id_tipo_uc as uc, " _
                    & "ib.cota_depreciacao as cota, " _
                    & "'0' as valor2, " _
                    & "tuc.tx_depre as depre2, " _
                    & "'0' as valor3, " _
                    & " tuc.tx_depre69 as depre3, " _
                    & "'0' as valor1, " _
                    & "'0' as depre1, " _
                    & "'0' as cota2, " _
                    & "'0' as cota3, " _
                    & "'0' as cota1, " _
                    & "'0' as depreb, " _
                    & "'0' as depre1b, " _
                    & "'0' as depre2b, " _
                    & "'0' as depre3b, " _
                     & "ib.id_tipo_bem, " _
                    & "ib.tensao_trab, ib.id_a2 " _
                    & "FROM imob ib " _
                    & "left join cad_tipo_uc tuc on (ib.id_tipo_uc = tuc.id_tipo_uc)" _
                    & " WHERE ib.transf = 'S' " _
                    & " AND ib.quantidade <> ib.quantb " _
                    & "AND ib.valor_imob = ib.depreciacao " _
                    & "ORDER BY ib.conta, ib.id_tipo_uc"
        ' If the query fails, both the report and the message are skipped; an empty result shows a
        ' message instead.
        If Consultar(strSQL, rst) = True Then
            If rst.RecordCount > 0 Then

                objRpt.Load(caminhoRel & "\rel\repUcTotDepre.rpt")
                objRpt.SetDataSource(rst)

                ' The header subreport is found by its file name and needs its own data source,
                ' separate from the main recordset.
                objRpt.Subreports.Item("repCabecPadrao.rpt").SetDataSource(getCabecalhoRelatorio("", ""))

                objRpt.SetParameterValue("pTitulo", "Relatório de Equipamentos Totalmente Depreciados no Mês/Ano")
                objRpt.SetParameterValue("pLabel", "Tipo: " & vbNewLine & _
                            "Mês/Ano Ref.: ")

                objRpt.SetParameterValue("pDescricao", strDescTipoRel)
                objRpt.SetParameterValue("pTipRel", intTipRel)
                objRpt.SetParameterValue("pIndicCorrec", intIndCorrigirDePara)

                Dim frm As New frmRelatorio
                frm.cryRpt = objRpt
                frm.Show(Me)
            Else
                MsgBox("Nenhum resultado encontrado", MsgBoxStyle.Information, "Atenção")
            End If

        End If

        Finally
        ' This runs on every path, including exceptions, so the form is never left disabled behind
        ' the wait window.
        Me.Enabled = True
        frmAguarde.Close()
        rst.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Escape closes, Ctrl+P runs the same code as the print button, and Enter is turned into Tab
    ''' to move focus to the next control.
    ''' </summary>
    Private Sub ExecutarKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.Control = True And e.KeyCode = Keys.P Then
            btImprimir.PerformClick()
        ElseIf e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub frmRelTotDepre_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Original is preselected so that one of the two report modes is always chosen before
        ' printing.
        rdbOriginal.Checked = True
    End Sub
End Class
