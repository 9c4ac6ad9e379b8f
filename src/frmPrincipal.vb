' Main window of a Windows Forms asset-control system (its title reads "Sistema de Controle
' Patrimonial"). On load it licenses the spreadsheet library, closes the login form, fills status
' labels, applies the user's menu permissions, requires a company choice in a modal dialog, and
' then shows the open processing month. Permissions flow from confMenus, which reads database rows
' for the user's profile, into setMenuEnabled and the recursive setChildNodes, which search the
' whole menu tree by item name. Almost every other handler opens one default-instance report or
' utility form owned by this window. If Show throws, the handler brings that form to the front
' instead. Helpers and globals such as usuario, Consultar, getConfig and mySqlHostName are
' declared outside this class.
Imports IMOB2011.modPrincipal
Imports GemBox.Spreadsheet

Public Class frmPrincipal

    Public CommandLine As String

    Private Sub frmPrincipal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The licence key is passed through Crypt before GemBox receives it. Any failure is
            ' swallowed, so the form still loads without the licence being set.
            SpreadsheetInfo.SetLicense(Crypt("ÅÔÆÖ­ÆÔ¸×­¶Ò·È­´ÅÂÂ"))
        Catch Exception As Exception
            ' Não faz nada!
        End Try

        ' The login form has done its job by the time the main window loads, so it is closed and
        ' released here.
        frmLogin.Close()
        frmLogin.Dispose()

        ' The version comes from the assembly's product version. Host and user come from the
        ' shared connection and session state.
        labelNumeroVersao.Text = Application.ProductVersion
        labelHostname.Text = mySqlHostName
        labelUsername.Text = usuario.nome

        ' A profile of 0 or less skips the database lookup and leaves every menu item as the
        ' designer set it.
        If usuario.perfil_menus > 0 Then
            confMenus()
        End If

        ' ShowDialog is modal, so the database update and the config read below run only after the
        ' company dialog closes.
        frmSelecionarRegional.ShowDialog(Me)

        atualizaBancoDeDados()

        ' For a value such as "01/03/2011", Mid(…,4,2) gives "03" and Mid(…,7,4) gives "2011", so
        ' the label shows "03/2011". The month and year are read from fixed character positions.
        Dim mAno_Mes_Atual As String = getConfig("data_processamento")

        lblMesAnoAberto.Text = Mid(mAno_Mes_Atual, 4, 2) & "/" & Mid(mAno_Mes_Atual, 7, 4)

        CheckForUpdate()

        ' This runs after every other load step, so it replaces the designer's caption with the
        ' restricted-use notice.
        Text = "Sistema de Controle Patrimonial  -- ATENÇÃO: MÓDULO UTILIZADO SOMENTE PARA CONSULTAS INFERIORES A 2012"

    End Sub

    ''' <summary>
    ''' Reads every permission row for the user's menu profile and applies each one by menu item
    ''' name. Because rows come ordered by id_detalhe, a later row for the same name overrides an
    ''' earlier one.
    ''' </summary>
    Private Sub confMenus()
        Dim mRs As ADODB.Recordset
        mRs = New ADODB.Recordset

        Dim mSql As String

        ' The profile id is concatenated directly into the SQL text, so it must be numeric.
        mSql = "SELECT * FROM `nss`.`permissao_menu_det` WHERE `id_permissao` = " & usuario.perfil_menus & " ORDER BY `id_detalhe` "

        ' Items run through the loop only when Consultar reports success. The recordset is closed
        ' only on that path.
        If Consultar(mSql, mRs) Then
            Do While Not mRs.EOF
                setMenuEnabled(MenuPrincipal, mRs.Fields("name").Value, mRs.Fields("habilitado").Value)
                mRs.MoveNext()
            Loop
            mRs.Close()
        End If

    End Sub

    ''' <summary>
    ''' Applies the state to every top-level item whose name matches. It then descends into each
    ''' item's submenu, whether or not that item matched, so a name anywhere in the tree is found.
    ''' Every item with that name gets the same state.
    ''' </summary>
    Public Sub setMenuEnabled(ByRef pMenu As ToolStrip, ByVal pMenuOptionName As String, ByVal pEnabled As Boolean)
        Dim Menu As ToolStripMenuItem
        For Each Menu In pMenu.Items
            If Menu.Name = pMenuOptionName Then
                ' Enabled and Visible are both set, so a disallowed item is hidden rather than
                ' greyed out.
                Menu.Enabled = pEnabled
                Menu.Visible = pEnabled
            End If
            ' Next node in the list
            setChildNodes(Menu, pMenuOptionName, pEnabled)
        Next
    End Sub

    ''' <summary>
    ''' Depth-first walk over a submenu. The item is typed Object, so Name, Enabled and Visible are
    ''' resolved at run time. Recursion stops at items whose DropDownItems collection is empty.
    ''' </summary>
    Private Sub setChildNodes(ByVal pDropDownItem As ToolStripDropDownItem, ByVal pMenuOptionName As String, _
                                ByVal pEnabled As Boolean)

        Dim item As Object
        For Each item In pDropDownItem.DropDownItems ' Check if this node is a SEPARATOR

            ' Separators are skipped before any member access or recursion, because they are not
            ' drop-down items and cannot be passed back into this method.
            If TypeOf item Is System.Windows.Forms.ToolStripSeparator Then Continue For
            ' Check if the current Child MenuOption is the one we are looking for
            If item.Name() = pMenuOptionName Then
                item.Enabled = pEnabled
                item.Visible = pEnabled
            End If
            ' Check if the current DropDown contains any children
            setChildNodes(item, pMenuOptionName, pEnabled)
            ' If this DropDown contains children then we will have recursion
            ' Since the collection of ToolStripItems must be similar to any other we will reuse the same function
        Next
    End Sub

#Region "MOVIMENTAÇÕES"

    ''' <summary>
    ''' Opens the same form as menuBensIndividuais and btBensIndividuais.
    ''' </summary>
    Private Sub BensIndividuaisToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            frmRelBensIndividuais.Show(Me)
        Catch
            frmRelBensIndividuais.BringToFront()
        End Try
    End Sub

    Private Sub menuProjDepre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuProjDepre.Click
        ' This shape repeats in every opener below. Show(Me) makes this window the owner of the
        ' default instance. The catch accepts any exception and only brings that instance forward,
        ' so a failure is never reported.
        Try
            frmRelProjDepre.Show(Me)
        Catch ex As Exception
            frmRelProjDepre.BringToFront()
        End Try
    End Sub

    Private Sub menuBensIndividuais_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuBensIndividuais.Click
        Try
            frmRelBensIndividuais.Show(Me)
        Catch ex As Exception
            frmRelBensIndividuais.BringToFront()
        End Try
    End Sub

    Private Sub ucTotDepre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ucTotDepre.Click
        Try
            frmRelTotDepre.Show(Me)
        Catch ex As Exception
            frmRelTotDepre.BringToFront()
        End Try
    End Sub

    Private Sub bensMassaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bensMassaToolStripMenuItem.Click
        Try
            frmRelBensMassa.Show(Me)
        Catch ex As Exception
            frmRelBensMassa.BringToFront()
        End Try
    End Sub

    Private Sub mutAisToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mutAisToolStripMenuItem.Click
        Try
            frmRelMutacaoAis.Show(Me)
        Catch ex As Exception
            frmRelMutacaoAis.BringToFront()
        End Try
    End Sub

    Private Sub compDepreToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles compDepreToolStripMenuItem.Click
        Try
            frmRelCompDepre.Show(Me)
        Catch ex As Exception
            frmRelCompDepre.BringToFront()
        End Try
    End Sub

    Private Sub saldContaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saldContaToolStripMenuItem.Click
        Try
            frmRelSaldoConta.Show(Me)
        Catch ex As Exception
            frmRelSaldoConta.BringToFront()
        End Try
    End Sub

    Private Sub deprePisPasepToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deprePisPasepToolStripMenuItem.Click
        Try
            frmDeprePisPasep.Show(Me)
        Catch ex As Exception
            frmDeprePisPasep.BringToFront()
        End Try
    End Sub

    Private Sub equipGeralToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles equipGeralToolStripMenuItem.Click
        Try
            frmRelEquipGeral.Show(Me)
        Catch ex As Exception
            frmRelEquipGeral.BringToFront()
        End Try
    End Sub

    Private Sub equipGerLotRespToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles equipGerLotRespToolStripMenuItem.Click
        Try
            frmRelEquipGerLotResp.Show(Me)
        Catch ex As Exception
            frmRelEquipGerLotResp.BringToFront()
        End Try
    End Sub

    Private Sub totalContaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles totalContaToolStripMenuItem.Click
        Try
            frmTotalConta.Show(Me)
        Catch ex As Exception
            frmTotalConta.BringToFront()
        End Try
    End Sub

    Private Sub totContaOdiMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles totContaOdiMenuItem.Click
        Try
            frmTotalContaOdi.Show(Me)
        Catch ex As Exception
            frmTotalContaOdi.BringToFront()
        End Try
    End Sub

    Private Sub relTipUcMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles relTipUcMenuItem.Click
        Try
            frmRelTipoUc.Show(Me)
        Catch ex As Exception
            frmRelTipoUc.BringToFront()
        End Try
    End Sub

    Private Sub mnuUcUarMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUcUarMenuItem.Click
        Try
            frmRelUcUar.Show(Me)
        Catch ex As Exception
            frmRelUcUar.BringToFront()
        End Try
    End Sub

    Private Sub mnuRelOdiMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRelOdiMenuItem.Click
        Try
            frmRelOdi.Show(Me)
        Catch ex As Exception
            frmRelOdi.BringToFront()
        End Try
    End Sub

    Private Sub mnuAdBensMassaMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAdBensMassaMenuItem.Click
        Try
            frmRelAdBensMassa.Show(Me)
        Catch ex As Exception
            frmRelAdBensMassa.BringToFront()
        End Try
    End Sub

    Private Sub mnuAdicoesConta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAdicoesConta.Click
        Try
            frmRelTotAdContas.Show(Me)
        Catch ex As Exception
            frmRelTotAdContas.BringToFront()
        End Try
    End Sub

    Private Sub mnuResumoBaixaConta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuResumoBaixaConta.Click
        Try
            frmResumoBaixaConta.Show(Me)
        Catch ex As Exception
            frmResumoBaixaConta.BringToFront()
        End Try
    End Sub

    Private Sub mnuBaixaBensMassa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBaixaBensMassa.Click
        Try
            frmRelBaixaBensMassa.Show(Me)
        Catch ex As Exception
            frmRelBaixaBensMassa.BringToFront()
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Opens the same connection-settings form as ConexãoDoBancoDeDadosToolStripMenuItem_Click.
    ''' </summary>
    Private Sub ConfiguraçãoDoBancoDeDadosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            frmMySqlConfig.Show(Me)
        Catch ex As Exception
            frmMySqlConfig.BringToFront()
        End Try
    End Sub

#Region "CONFIGURAÇÕES SEGURANÇA"

    ''' <summary>
    ''' The backup and restore forms open modeless, so the main window stays usable while they are
    ''' showing.
    ''' </summary>
    Private Sub CópiaDeSegurançaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CópiaDeSegurançaToolStripMenuItem.Click
        Try
            frmMySqlBackUp.Show(Me)
        Catch ex As Exception
            frmMySqlBackUp.BringToFront()
        End Try
    End Sub

    Private Sub RestaurarCópiaDeSegurançaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RestaurarCópiaDeSegurançaToolStripMenuItem.Click
        Try
            frmMySqlRestore.Show(Me)
        Catch ex As Exception
            frmMySqlRestore.BringToFront()
        End Try
    End Sub

#End Region

#Region "USUÁRIOS"

    ''' <summary>
    ''' Closes the main window itself rather than a child form.
    ''' </summary>
    Private Sub SairToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub ConexãoDoBancoDeDadosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConexãoDoBancoDeDadosToolStripMenuItem.Click
        Try
            frmMySqlConfig.Show(Me)
        Catch ex As Exception
            frmMySqlConfig.BringToFront()
        End Try
    End Sub

#End Region

    Private Sub ExportaçãoDoCadastroImobParaExcelToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CadastroDoImobParaExcelToolStripMenuItem.Click
        Try
            frmExportacaoExcelImob.Show(Me)
        Catch ex As Exception
            frmExportacaoExcelImob.BringToFront()
        End Try
    End Sub

    ''' <summary>
    ''' Unlike at load, this is modeless. The handler returns before a company is chosen;
    ''' frmSelecionarRegional fills the status bar's company and open month when one is.
    ''' </summary>
    Private Sub TrocarEmpresaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrocarEmpresaToolStripMenuItem.Click
        Try
            frmSelecionarRegional.Show(Me)
        Catch ex As Exception
            frmSelecionarRegional.BringToFront()
        End Try
    End Sub

    ''' <summary>
    ''' Delegates to StartUpdate. The load path instead calls CheckForUpdate.
    ''' </summary>
    Private Sub checkUpdateImob(ByVal sender As System.Object, ByVal e As System.EventArgs)

        StartUpdate()

    End Sub

    Private Sub TotalPorContaEODIToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotalPorContaEODIToolStripMenuItem.Click
        Try
            frmRelTotalConta.Show(Me)
        Catch ex As Exception
            frmRelTotalConta.BringToFront()
        End Try
    End Sub

    Private Sub SolicitarSuporteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The relative path is resolved against the process's current working directory, not
        ' necessarily the executable's folder. Shell starts the program and returns without
        ' waiting for it.
        Shell("teamviewer/TeamViewer.exe", AppWinStyle.NormalFocus)
    End Sub

    Private Sub mnBensIndividuais_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnBensIndividuais.Click
        Try
            frmRelAdicoesBensIndividuais.Show(Me)
        Catch ex As Exception
            frmRelAdicoesBensIndividuais.BringToFront()
        End Try
    End Sub

    Private Sub mnRelBaixas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnRelBaixas.Click
        Try
            frmRelBaixaBensIndividuais.Show(Me)
        Catch ex As Exception
            frmRelBaixaBensIndividuais.BringToFront()
        End Try
    End Sub

    Private Sub relAuditoriaInterna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles relAuditoriaInterna.Click
        Try
            frmRelAuditoriaInterna.Show(Me)
        Catch ex As Exception
            frmRelAuditoriaInterna.BringToFront()
        End Try
    End Sub

    Private Sub mnMovBensMassa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnMovBensMassa.Click
        Try
            frmRelMovBensMassa.Show(Me)
        Catch ex As Exception
            frmRelMovBensMassa.BringToFront()
        End Try
    End Sub

    Private Sub transfBensMassa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles transfBensMassa.Click
        Try
            frmRelTransfBensMassa.Show(Me)
        Catch ex As Exception
            frmRelTransfBensMassa.BringToFront()
        End Try
    End Sub

    ''' <summary>
    ''' The toolbar buttons reuse the same default form instances as the menu items. Clicking either
    ''' one while the form is open brings it forward rather than opening a second copy.
    ''' </summary>
    Private Sub btBensIndividuais_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btBensIndividuais.Click
        Try
            frmRelBensIndividuais.Show(Me)
        Catch ex As Exception
            frmRelBensIndividuais.BringToFront()
        End Try
    End Sub

    Private Sub btBensMassa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btBensMassa.Click
        Try
            frmRelBensMassa.Show(Me)
        Catch ex As Exception
            frmRelBensMassa.BringToFront()
        End Try
    End Sub

    Private Sub btRelAuditoriaInterna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRelAuditoriaInterna.Click
        Try
            frmRelAuditoriaInterna.Show(Me)
        Catch ex As Exception
            frmRelAuditoriaInterna.BringToFront()
        End Try
    End Sub

    ''' <summary>
    ''' Same behaviour as the backup menu item.
    ''' </summary>
    Private Sub btCriarBackUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            frmMySqlBackUp.Show(Me)
        Catch ex As Exception
            frmMySqlBackUp.BringToFront()
        End Try
    End Sub

    ''' <summary>
    ''' Same behaviour as the restore menu item.
    ''' </summary>
    Private Sub btRestaurarBackUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            frmMySqlRestore.Show(Me)
        Catch ex As Exception
            frmMySqlRestore.BringToFront()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the ICPC report as an owned, modeless window, following the same pattern as the other
    ''' reports.
    ''' </summary>
    Private Sub relICPC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles relICPC.Click
        Try
            frmRelICPC.Show(Me)
        Catch ex As Exception
            frmRelICPC.BringToFront()
        End Try
    End Sub
End Class
