Public Class frmSelecionarRegional

    Private Sub frmSelecionarRegional_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim rs As New ADODB.Recordset
        Dim empresas As New DataTable

        empresas.Columns.Add("id", GetType(Integer))
        empresas.Columns.Add("nome", GetType(String))

        If Consultar("SELECT `id`, `nome` FROM `nss`.`empresas` ORDER BY `nome`", rs) Then
            Do While Not rs.EOF
                empresas.Rows.Add(rs.Fields("id").Value, rs.Fields("nome").Value)
                rs.MoveNext()
            Loop
            rs.Close()
        End If

        lstEmpresas.DisplayMember = "nome"
        lstEmpresas.ValueMember = "id"
        lstEmpresas.DataSource = empresas
    End Sub

    ' Sem empresa escolhida (o banco atual ainda é o patrimonio) a janela não fecha.
    Private Sub frmSelecionarRegional_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If mySqlDataBase = "patrimonio" Then e.Cancel = True
    End Sub

    ' O banco da empresa escolhida, patrimonio_<id>, passa a ser o banco atual.
    Private Sub btSelecionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSelecionar.Click, lstEmpresas.DoubleClick
        If lstEmpresas.SelectedIndex < 0 Then
            MsgBox("Por favor, selecione uma empresa.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If Executar("USE `patrimonio_" & CInt(lstEmpresas.SelectedValue) & "`") Then
            mySqlDataBase = "patrimonio_" & CInt(lstEmpresas.SelectedValue)
            frmPrincipal.labelNomeEmpresa.Text = lstEmpresas.Text
            ' Na troca de empresa (não modal) o Load de frmPrincipal não roda de novo.
            If Not Me.Modal Then frmPrincipal.lblMesAnoAberto.Text = getMesAtivo() & "/" & getAnoAtivo()
            Me.Close()
        End If
    End Sub

End Class
