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

    ' O banco da empresa escolhida, patrimonio_<id>, passa a ser o banco atual.
    Private Sub btSelecionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSelecionar.Click, lstEmpresas.DoubleClick
        If lstEmpresas.SelectedIndex < 0 Then
            MsgBox("Por favor, selecione uma empresa.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If Executar("USE `patrimonio_" & CInt(lstEmpresas.SelectedValue) & "`") Then
            mySqlDataBase = "patrimonio_" & CInt(lstEmpresas.SelectedValue)
            frmPrincipal.labelNomeEmpresa.Text = lstEmpresas.Text
            Me.Close()
        End If
    End Sub

End Class
