''' <summary>
''' Edits the MySQL connection settings. Load copies the current global values into the boxes.
''' Saving first tests a connection with the typed values; only if it succeeds are they copied to
''' the globals and written to the current user's registry key, with the password passed through
''' Crypt. The database name cannot be changed here and always comes from mySqlDataBase.
''' </summary>
Public Class frmMySqlConfig

    ' Nome do formulário que abriu esta tela; ele é aberto de novo depois de salvar.
    Public formQueChamou As String

    Private Const chaveRegistro As String = "HKEY_CURRENT_USER\Software\Lumen Tecnologia\Imob.NET"

    Private Sub frmMySqlConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtHost.Text = mySqlHostName
        ' An empty port shows 3306, the standard MySQL port.
        txtPorta.Text = IIf(mySqlPort = "", "3306", mySqlPort)
        txtUsuario.Text = mySqlUserName
        txtSenha.Text = mySqlPassWord
    End Sub

    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        If Not Conectar(txtHost.Text, txtPorta.Text, mySqlDataBase, txtUsuario.Text, txtSenha.Text) Then
            MsgBox("Não foi possível conectar ao banco de dados MySQL com as informações digitadas.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        mySqlHostName = txtHost.Text
        mySqlPort = txtPorta.Text
        mySqlUserName = txtUsuario.Text
        mySqlPassWord = txtSenha.Text

        My.Computer.Registry.SetValue(chaveRegistro, "MySqlHostName", mySqlHostName)
        My.Computer.Registry.SetValue(chaveRegistro, "MySqlPort", mySqlPort)
        My.Computer.Registry.SetValue(chaveRegistro, "MySqlUserName", mySqlUserName)
        My.Computer.Registry.SetValue(chaveRegistro, "MySqlPassWord", Crypt(mySqlPassWord))

        ' Only the caller value frmLogin reopens a form; any other value just closes this one.
        If formQueChamou = "frmLogin" Then frmLogin.Show()
        Me.Close()
    End Sub

    Private Sub btCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancelar.Click
        Me.Close()
    End Sub

End Class
