''' <summary>
''' Restores a .sql backup into the configured database. The restore button checks that a name was
''' given and that the file exists, then asks for confirmation. It then opens the file read-only and
''' passes the stream to RodarClienteMySql as the input of the mysql client. A non-empty returned
''' string or an exception message is reported after the form is re-enabled.
''' </summary>
Public Class frmMySqlRestore

    Private Sub btProcurar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btProcurar.Click
        Using dialogo As New OpenFileDialog
            dialogo.Filter = "Arquivos SQL (*.sql)|*.sql|Todos os arquivos (*.*)|*.*"
            If dialogo.ShowDialog(Me) = DialogResult.OK Then txtArquivo.Text = dialogo.FileName
        End Using
    End Sub

    Private Sub btRestaurar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRestaurar.Click
        Dim erro As String

        If txtArquivo.Text.Trim = "" Then
            MsgBox("Informe o nome do arquivo de backup a restaurar.", MsgBoxStyle.Exclamation, "Atenção")
            Exit Sub
        End If

        ' This check comes before the confirmation, so the user is not asked about a file that is
        ' not there.
        If Not IO.File.Exists(txtArquivo.Text) Then
            MsgBox("Não foi possível restaurar o backup: o arquivo " & txtArquivo.Text & " não foi encontrado.", MsgBoxStyle.Critical, "Atenção")
            Exit Sub
        End If

        ' Any answer but Yes, including closing the box, cancels with nothing changed.
        If MsgBox("Os dados do banco " & mySqlDataBase & " serão substituídos pelos do arquivo " & txtArquivo.Text & "." & vbCrLf & _
                  "Deseja continuar?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Restaurar Backup") <> MsgBoxResult.Yes Then
            Exit Sub
        End If

        Me.Enabled = False
        frmAguarde.Show(Me)

        Try
            ' Unlike the backup, a failed restore leaves the chosen file in place.
            Using arquivo As New IO.FileStream(txtArquivo.Text, IO.FileMode.Open, IO.FileAccess.Read)
                erro = RodarClienteMySql("mysql", arquivo, Nothing)
            End Using
        Catch ex As Exception
            erro = ex.Message
        End Try

        Me.Enabled = True
        frmAguarde.Close()

        If erro = "" Then
            MsgBox("Backup restaurado com sucesso no banco " & mySqlDataBase & ".", MsgBoxStyle.Information, "Restaurar Backup")
        Else
            MsgBox("Não foi possível restaurar o backup:" & vbCrLf & vbCrLf & erro, MsgBoxStyle.Critical, "Atenção")
        End If
    End Sub

    Private Sub ExecutarKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
