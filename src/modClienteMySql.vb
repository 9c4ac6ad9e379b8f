' Roda os clientes de linha de comando do MariaDB/MySQL (mysqldump, mysql) no banco da empresa
' atual, com o servidor, a porta, o usuário e a senha da conexão do programa.
Public Module modClienteMySql

    ' "entrada" vai para a entrada padrão do cliente e a saída padrão dele vai para "saida"
    ' (Nothing: não usa). Devolve "" quando o cliente termina bem, senão o erro que ele deu.
    Public Function RodarClienteMySql(ByVal programa As String, ByVal entrada As IO.Stream, ByVal saida As IO.Stream) As String
        Dim info As New ProcessStartInfo(programa, "--host=""" & mySqlHostName & """ --port=""" & mySqlPort & """ --user=""" & mySqlUserName & _
                                         """ --default-character-set=utf8mb4 """ & mySqlDataBase & """")
        info.UseShellExecute = False
        info.CreateNoWindow = True
        info.RedirectStandardError = True
        info.RedirectStandardInput = entrada IsNot Nothing
        info.RedirectStandardOutput = saida IsNot Nothing
        ' A senha vai pelo ambiente, não pela linha de comando.
        info.EnvironmentVariables("MYSQL_PWD") = mySqlPassWord

        Try
            Using processo As Process = Process.Start(info)
                Dim erro = processo.StandardError.ReadToEndAsync()
                If saida IsNot Nothing Then processo.StandardOutput.BaseStream.CopyTo(saida)
                If entrada IsNot Nothing Then
                    Try
                        entrada.CopyTo(processo.StandardInput.BaseStream)
                        processo.StandardInput.Close()
                    Catch ex As IO.IOException
                        ' O cliente parou de ler (erro); a mensagem dele vem pela saída de erro.
                    End Try
                End If
                processo.WaitForExit()
                If processo.ExitCode = 0 Then Return ""
                Return erro.Result.Trim & vbCrLf & "(" & programa & " terminou com o código " & processo.ExitCode & ")"
            End Using
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

End Module
