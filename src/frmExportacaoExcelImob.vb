' Exports either the imob table or the baixa table (joined to imob) to an XLS spreadsheet through
' GemBox, with the form's radio buttons choosing the table, a row filter, a date period and
' whether values are prorated. Processar first writes a bold header row from the table's column
' list, then builds and runs the data query through Consultar over ADODB and writes one sheet row
' per record, converting each field by its name and type. The header pass sets the column count
' that the data pass reads, so both must yield the same columns in the same order.
Imports ADODB
Imports GemBox.Spreadsheet

Public Class frmExportacaoExcelImob

  Private Sub btnFechar_Click(sender As System.Object, e As System.EventArgs) Handles btnFechar.Click
    Me.Close()
  End Sub

  Private Sub btPesquisar_Click(sender As System.Object, e As System.EventArgs) Handles btPesquisar.Click
    sfd.ShowDialog()
    txtNmArquivo.Text = sfd.FileName
  End Sub

  Private Sub Processar()

    Dim sSql As String = "", iColuna As Integer, iLinha As Integer, iTipoUC As Integer
    Dim rs As Recordset = New Recordset, rs1 As Recordset = New Recordset, i As Integer

    ' Inicia variáveis
    iColuna = 0 : iLinha = 0 : iTipoUC = 0

    ' An empty path stops here, before the form is disabled or the wait form opened.
    If txtNmArquivo.Text.Length < 1 Then
      MsgBox("Informe o nome e o caminho do arquivo XLS para exportação!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Exportação")
      Exit Sub
    Else
      ' Desabilita
      Me.Enabled = False

      ' Abre Aguarde
      frmAguarde.Show(Me)

      Try
        ' Carrega Planilha
        Dim exFile As ExcelFile = New ExcelFile

        Dim exWorksheet As ExcelWorksheet = exFile.Worksheets.Add("Plan1")

        ' Pega Nome das Colunas
        ' Seleciona tabela
        If rbBaixas.Checked Then
          sSql = "SHOW COLUMNS FROM baixa"
        Else
          sSql = "SHOW COLUMNS FROM imob"
        End If

        ' Each column name becomes a bold cell in row 0, and iColuna ends as the column count used
        ' by the data loop and the AutoFit loop.
        If Consultar(sSql, rs) Then
          While rs.EOF = False
            exWorksheet.Cells(0, iColuna).Value = rs.Fields("Field").Value
            exWorksheet.Cells(0, iColuna).Style.Font.Weight = ExcelFont.BoldWeight
            iColuna = iColuna + 1
            rs.MoveNext()
          End While

          ' Inclui patrimônio e data de imobilização
          If rbBaixas.Checked Then
            ' These four headers line up with the four imob columns that the baixa SELECT appends
            ' after baixa.*.
            exWorksheet.Cells(0, iColuna).Value = "patrimonio"
            exWorksheet.Cells(0, iColuna).Style.Font.Weight = ExcelFont.BoldWeight
            iColuna = iColuna + 1

            exWorksheet.Cells(0, iColuna).Value = "dia_imob"
            exWorksheet.Cells(0, iColuna).Style.Font.Weight = ExcelFont.BoldWeight
            iColuna = iColuna + 1

            exWorksheet.Cells(0, iColuna).Value = "mes_imob"
            exWorksheet.Cells(0, iColuna).Style.Font.Weight = ExcelFont.BoldWeight
            iColuna = iColuna + 1

            exWorksheet.Cells(0, iColuna).Value = "ano_imob"
            exWorksheet.Cells(0, iColuna).Style.Font.Weight = ExcelFont.BoldWeight
            iColuna = iColuna + 1
          End If
        End If
        rs.Close()

        ' Seleciona tabela
        If rbBaixas.Checked Then
          ' "WHERE true" lets every later filter be appended with a leading " and " whether or not
          ' earlier filters were added.
          sSql = "SELECT baixa.*, imob.num_patrimonial, imob.dia_imob, imob.mes_imob, imob.ano_imob FROM baixa LEFT JOIN imob ON (baixa.id = imob.id AND baixa.sequencia = imob.sequencia) WHERE true "
        Else
          sSql = "SELECT * FROM imob WHERE true "
        End If

        ' Identifica Tipo de Filtro
        If rbAdicoes.Checked Then
          ' Applies only when the additions option is chosen; with the other options no quantity
          ' filter is appended.
          sSql = sSql & " and transf <> 'S' AND quantidade > 0 "
        ElseIf rbBensServido.Checked Then
          sSql = sSql & " and quantidade > quantb "
        End If

        ' Identifica Período
        If rbBaixas.Checked Then
          ' The period applies only when both pickers show a 10-character text, and the date is
          ' assembled from the separate day, month and year columns before the BETWEEN comparison.
          If dtpDataInicial.Text.Length = 10 And dtpDataFinal.Text.Length = 10 Then
            sSql = sSql & " and cast(concat(baixa.ano_baixa, '-', baixa.mes_baixa, '-', baixa.dia_baixa) as date) BETWEEN '" & Format(Convert.ToDateTime(FormatarData(dtpDataInicial, 2)), "yyyy-MM-dd") & "' AND '" & Format(Convert.ToDateTime(FormatarData(dtpDataFinal, 2)), "yyyy-MM-dd") & "' "
          End If
        Else
          If dtpDataInicial.Text.Length = 10 And dtpDataFinal.Text.Length = 10 Then
            sSql = sSql & " and cast(concat(ano_imob, '-', mes_imob, '-', dia_imob) as date) BETWEEN '" & Format(Convert.ToDateTime(FormatarData(dtpDataInicial, 2)), "yyyy-MM-dd") & "' AND '" & Format(Convert.ToDateTime(FormatarData(dtpDataFinal, 2)), "yyyy-MM-dd") & "' "
          End If
        End If

        ' Ordena
        sSql = sSql & " ORDER BY conta, odi, id_tipo_uc"

        ' Executa Consulta
        If Consultar(sSql, rs) Then
          ' Testa o Tipo de Dado
          While rs.EOF = False

            ' Row 0 holds the headers, so record data is written at iLinha + 1.
            For i = 0 To iColuna - 1
              If rs.Fields(i).Name.ToString = "id_tipo_uc" Then
                ' iTipoUC keeps the unit type used as the key of the cad_tipo_uc lookup below,
                ' with NULL read as 0.
                iTipoUC = IIf(IsDBNull(rs.Fields(i).Value), 0, rs.Fields(i).Value)
              End If

              ' Se for Coluna "taxa_depreciacao" não é Baixa, recarrega
              If rs.Fields(i).Name.ToString = "taxa_depreciacao" And rbBaixas.Checked = False Then
                ' Outside the baixa export the stored rate is not copied; it is looked up again in
                ' cad_tipo_uc for this record's type.
                Dim dTX_Depre As Double = 0.0, iTipo_Bem_Baixa As Integer = IIf(IsDBNull(rs.Fields("id_tipo_bem").Value), 0, rs.Fields("id_tipo_bem").Value), iTipo_UC_Baixa As Integer = IIf(IsDBNull(rs.Fields("id_tipo_uc").Value), 0, rs.Fields("id_tipo_uc").Value), dA2_Baixa As Double = 0.0, dTensao_Baixa As Double = 0.0

                If IIf(IsDBNull(rs.Fields("tensao_trab").Value), 0, rs.Fields("tensao_trab").Value) <> 0 Then
                  dTensao_Baixa = IIf(IsDBNull(rs.Fields("tensao_trab").Value), "", rs.Fields("tensao_trab").Value)
                Else
                  ' A zero or NULL voltage becomes 999, so the "< 69" tests below are false and
                  ' the default rate is kept.
                  dTensao_Baixa = 999
                End If

                If IIf(IsDBNull(rs.Fields("id_a2").Value), 0, rs.Fields("id_a2").Value) <> 0 Then
                  dA2_Baixa = IIf(IsDBNull(rs.Fields("id_a2").Value), "", rs.Fields("id_a2").Value)
                Else
                  ' Same rule for id_a2: for example, unit type 160 with NULL id_a2 gets 999,
                  ' fails "< 69" and keeps tx_depre.
                  dA2_Baixa = 999
                End If

                Dim ssql1 As String = "SELECT tx_depre, tx_depre69 FROM cad_tipo_uc WHERE id_tipo_uc = " & iTipoUC

                If Consultar(ssql1, rs1) AndAlso Not rs1.EOF Then
                  dTX_Depre = IIf((rs1.Fields("tx_depre").Value & "") = "", 0, rs1.Fields("tx_depre").Value)
                  ' The default is tx_depre, replaced by tx_depre69 only for the listed type pairs
                  ' or for the listed unit types whose voltage or id_a2 is below 69.
                  If iTipo_Bem_Baixa = 9 And iTipo_UC_Baixa = 215 Then
                    dTX_Depre = IIf((rs1.Fields("Tx_depre69").Value & "") = "", 0, rs1.Fields("Tx_depre69").Value)
                  ElseIf iTipo_Bem_Baixa = 2 And iTipo_UC_Baixa = 190 Then
                    dTX_Depre = IIf((rs1.Fields("Tx_depre69").Value & "") = "", 0, rs1.Fields("Tx_depre69").Value)
                  ElseIf iTipo_UC_Baixa = 255 And Not dTensao_Baixa = 0.0 And dTensao_Baixa < 69 Then
                    dTX_Depre = IIf((rs1.Fields("Tx_depre69").Value & "") = "", 0, rs1.Fields("Tx_depre69").Value)
                  ElseIf iTipo_UC_Baixa = 160 And dA2_Baixa < 69 Then
                    dTX_Depre = IIf((rs1.Fields("Tx_depre69").Value & "") = "", 0, rs1.Fields("Tx_depre69").Value)
                  ElseIf iTipo_UC_Baixa = 340 And dA2_Baixa < 69 Then
                    dTX_Depre = IIf((rs1.Fields("Tx_depre69").Value & "") = "", 0, rs1.Fields("Tx_depre69").Value)
                  ElseIf iTipo_UC_Baixa = 125 And dA2_Baixa < 69 Then
                    dTX_Depre = IIf((rs1.Fields("Tx_depre69").Value & "") = "", 0, rs1.Fields("Tx_depre69").Value)
                  End If

                  ' Format "Standard" rounds to two decimals before CDbl turns it back into a
                  ' number; when no cad_tipo_uc row is found the cell is left empty.
                  exWorksheet.Cells(iLinha + 1, i).Value = CDbl(Format(dTX_Depre, "Standard"))

                End If

                rs1.Close()

              ElseIf rs.Fields(i).Type.ToString = "adDouble" Then
                ' Numérico
                Dim dQuantidade As Double = IIf(IsDBNull(rs.Fields("quantidade").Value), 0, rs.Fields("quantidade").Value), dQuantb As Double = IIf(IsDBNull(rs.Fields("quantb").Value), 0, rs.Fields("quantb").Value), dValorIncremental As Double, dVal_depre As Double

                ' Define se Exportação é Incremental
                If rbIncremental.Checked And rs.Fields(i).Name.ToString = "valor_imob" Then
                  ' In incremental mode the value is prorated to the quantity still in service:
                  ' valor_imob 1000, quantidade 10, quantb 4 gives 1000 / 10 × 6 = 600.
                  dValorIncremental = Format(IIf(rs.Fields(i).Value & "" = "", 0, rs.Fields(i).Value), "Standard")

                  ' A zero quantidade writes 0.0 instead of dividing by zero.
                  exWorksheet.Cells(iLinha + 1, i).Value = IIf(dQuantidade = 0, 0.0, (dValorIncremental / dQuantidade) * (dQuantidade - dQuantb))
                ElseIf rbIncremental.Checked And rs.Fields(i).Name.ToString = "depreciacao" Then

                  dVal_depre = IIf(IsDBNull(rs.Fields("depreciacao").Value), 0, rs.Fields("depreciacao").Value)

                  ' The depreciation is prorated the same way as valor_imob, from the remaining
                  ' quantidade minus quantb.
                  exWorksheet.Cells(iLinha + 1, i).Value = IIf(dQuantidade = 0, 0.0, (dVal_depre / dQuantidade) * (dQuantidade - dQuantb))

                Else
                  ' Other numeric columns are written as their value rounded to two decimals, with
                  ' NULL written as 0.
                  exWorksheet.Cells(iLinha + 1, i).Value = CDbl(Format(IIf(rs.Fields(i).Value & "" = "", 0, rs.Fields(i).Value), "Standard"))
                End If
              ElseIf rs.Fields(i).Type.ToString = "adChar" Or rs.Fields(i).Type.ToString = "adVarChar" Or rs.Fields(i).Type.ToString = "adText" Then
                ' Text columns are trimmed, and NULL becomes an empty string.
                exWorksheet.Cells(iLinha + 1, i).Value = Trim(IIf(IsDBNull(rs.Fields(i).Value), "", rs.Fields(i).Value))
              Else
                exWorksheet.Cells(iLinha + 1, i).Value = rs.Fields(i).Value
              End If
            Next i

            iLinha = iLinha + 1
            rs.MoveNext()
          End While

        End If

        ' Columns are sized after all rows are written so widths fit the longest content.
        For i = 0 To iColuna - 1
          exWorksheet.Columns(i).AutoFit()
        Next i

        ' Salva
        exFile.SaveXls(txtNmArquivo.Text)

        MsgBox("Arquivo gerado com sucesso!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Fim da exportação!")
      Catch ex As Exception
        MsgBox("Erro ao gerar arquivo excel, mensagem do sistema: " & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Nothing)
      Finally
        ' Both recordsets are closed here on success and on error, and the form is re-enabled and
        ' the wait form closed after the Try either way.
        rs.Close()
        rs1.Close()
      End Try

      ' Habilita 
      Me.Enabled = True

      ' Fecha Aguarde
      frmAguarde.Close()
    End If
  End Sub

  Private Sub btExportar_Click(sender As System.Object, e As System.EventArgs) Handles btExportar.Click
    Processar()
  End Sub

  Private Sub frmExportacaoExcelImob_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
    ' Defaults to no row filter and to the non-incremental values.
    rbTodos.Checked = True
    rbOriginal.Checked = True
  End Sub
End Class
