' Ferramentas > Banco de Dados: criar e restaurar o backup do banco da empresa.
Public Class BackupTests
    Implements IDisposable

    ''' <summary>
    ''' The name matches company 81. Dispose deletes the file, and File.Delete raises no error when
    ''' the file was never written.
    ''' </summary>
    Private ReadOnly arquivo As String = IO.Path.Combine(IO.Path.GetTempPath(), "imob_backup_81.sql")

    Public Sub Dispose() Implements IDisposable.Dispose
        FecharJanelas()
        RemoverEmpresas()
        IO.File.Delete(arquivo)
    End Sub

    ''' <summary>
    ''' Every MsgBox during the restore is answered Yes, and the returned texts let each test check
    ''' how many appeared.
    ''' </summary>
    Private Function Restaurar(ByVal nome As String) As List(Of String)
        Return Rodar(Sub()
                         Telas.frmMySqlRestore.Show()
                         Telas.frmMySqlRestore.txtArquivo.Text = nome
                         Telas.frmMySqlRestore.btRestaurar.PerformClick()
                     End Sub, DialogResult.Yes)
    End Function

    <Fact>
    Public Sub BackupRestauradoDevolveALinhaAlterada()
        PrepararEmpresa(81, "INSERT INTO imob (id, sequencia, num_patrimonial, valor_imob) VALUES (1, 1, 'P-1', 1000), (2, 1, 'P-2', 200)")

        Dim mensagens = Rodar(Sub()
                                  Telas.frmMySqlBackUp.Show()
                                  Telas.frmMySqlBackUp.txtArquivo.Text = arquivo
                                  Telas.frmMySqlBackUp.btCriar.PerformClick()
                              End Sub)
        Assert.Contains("sucesso", Assert.Single(mensagens))
        Assert.True(New IO.FileInfo(arquivo).Length > 0)

        ' This change is made after the backup, and the restore must undo it.
        Assert.Empty(Rodar(Sub() Executar("UPDATE imob SET valor_imob = 1 WHERE id = 1")))
        mensagens = Restaurar(arquivo)

        ' Both messages are answered Yes, and only the second carries the success text.
        Assert.Equal(2, mensagens.Count)
        Assert.Contains("sucesso", mensagens(1))
        Assert.Equal(1000.0, Ler("SELECT valor_imob FROM imob WHERE id = 1"))
        ' The count is still two, so the restore did not add the backup's rows on top of the
        ' existing ones.
        Assert.Equal(2L, Ler("SELECT count(*) FROM imob"))
    End Sub

    <Fact>
    Public Sub RestaurarArquivoQueNaoExisteAvisaENaoMudaNada()
        PrepararEmpresa(82, "INSERT INTO imob (id, sequencia, valor_imob) VALUES (1, 1, 1000)")

        ' A missing file yields a single message, and the value seeded above stays 1000.
        Assert.Contains("não foi encontrado", Assert.Single(Restaurar(IO.Path.Combine(IO.Path.GetTempPath(), "nao_existe_82.sql"))))
        Assert.Equal(1000.0, Ler("SELECT valor_imob FROM imob WHERE id = 1"))
    End Sub

End Class
