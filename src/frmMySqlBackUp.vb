''' <summary>
''' Dumps the configured MySQL database to a .sql file. The browse button proposes a file name and
''' fills txtArquivo. The create button opens that file for writing and passes the stream to
''' RodarClienteMySql as the output of mysqldump, treating a non-empty returned string as an error.
''' The error or exception message appears in one message box after the form is re-enabled.
''' </summary>
Public Class frmMySqlBackUp

    Private Sub btProcurar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btProcurar.Click
        Using dialogo As New SaveFileDialog
            dialogo.Filter = "Arquivos SQL (*.sql)|*.sql|Todos os arquivos (*.*)|*.*"
            ' The suggested name is the database name plus today's date, in the form
            ' base_yyyyMMdd.sql.
            dialogo.FileName = mySqlDataBase & "_" & Format(Now, "yyyyMMdd") & ".sql"
            If dialogo.ShowDialog(Me) = DialogResult.OK Then txtArquivo.Text = dialogo.FileName
        End Using
    End Sub

    Private Sub btCriar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCriar.Click
        Dim erro As String

        If txtArquivo.Text.Trim = "" Then
            MsgBox("Informe o nome do arquivo de backup.", MsgBoxStyle.Exclamation, "Atenção")
            Exit Sub
        End If

        Me.Enabled = False
        frmAguarde.Show(Me)

        Try
            ' FileMode.Create truncates an existing file of the same name. The Using block closes
            ' the stream before the delete below runs.
            Using arquivo As New IO.FileStream(txtArquivo.Text, IO.FileMode.Create)
                erro = RodarClienteMySql("mysqldump", Nothing, arquivo)
            End Using
            ' Um backup pela metade não fica no disco, para não ser restaurado depois.
            If erro <> "" Then IO.File.Delete(txtArquivo.Text)
        Catch ex As Exception
            erro = ex.Message
        End Try

        Me.Enabled = True
        frmAguarde.Close()

        If erro = "" Then
            MsgBox("Backup do banco " & mySqlDataBase & " criado com sucesso em:" & vbCrLf & txtArquivo.Text, MsgBoxStyle.Information, "Criar Backup")
        Else
            MsgBox("Não foi possível criar o backup:" & vbCrLf & vbCrLf & erro, MsgBoxStyle.Critical, "Atenção")
        End If
    End Sub

    Private Sub ExecutarKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
