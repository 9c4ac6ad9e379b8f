<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRelTotDepre
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRelTotDepre))
        Me.gbOpcoesImpressao = New System.Windows.Forms.GroupBox
        Me.rdbCmc = New System.Windows.Forms.RadioButton
        Me.rdbOriginal = New System.Windows.Forms.RadioButton
        Me.tsMenuPrincipal = New System.Windows.Forms.ToolStrip
        Me.btImprimir = New System.Windows.Forms.ToolStripButton
        Me.separador1 = New System.Windows.Forms.ToolStripSeparator
        Me.btFechar = New System.Windows.Forms.ToolStripButton
        Me.gbOpcoesImpressao.SuspendLayout()
        Me.tsMenuPrincipal.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbOpcoesImpressao
        '
        Me.gbOpcoesImpressao.Controls.Add(Me.rdbCmc)
        Me.gbOpcoesImpressao.Controls.Add(Me.rdbOriginal)
        Me.gbOpcoesImpressao.Location = New System.Drawing.Point(52, 59)
        Me.gbOpcoesImpressao.Margin = New System.Windows.Forms.Padding(5)
        Me.gbOpcoesImpressao.Name = "gbOpcoesImpressao"
        Me.gbOpcoesImpressao.Size = New System.Drawing.Size(167, 47)
        Me.gbOpcoesImpressao.TabIndex = 24
        Me.gbOpcoesImpressao.TabStop = False
        Me.gbOpcoesImpressao.Text = "Opções de Impressão"
        '
        'rdbCmc
        '
        Me.rdbCmc.AutoSize = True
        Me.rdbCmc.Location = New System.Drawing.Point(96, 20)
        Me.rdbCmc.Name = "rdbCmc"
        Me.rdbCmc.Size = New System.Drawing.Size(48, 17)
        Me.rdbCmc.TabIndex = 3
        Me.rdbCmc.TabStop = True
        Me.rdbCmc.Text = "CMC"
        Me.rdbCmc.UseVisualStyleBackColor = True
        '
        'rdbOriginal
        '
        Me.rdbOriginal.AutoSize = True
        Me.rdbOriginal.Location = New System.Drawing.Point(19, 20)
        Me.rdbOriginal.Name = "rdbOriginal"
        Me.rdbOriginal.Size = New System.Drawing.Size(60, 17)
        Me.rdbOriginal.TabIndex = 2
        Me.rdbOriginal.TabStop = True
        Me.rdbOriginal.Text = "Original"
        Me.rdbOriginal.UseVisualStyleBackColor = True
        '
        'tsMenuPrincipal
        '
        Me.tsMenuPrincipal.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.tsMenuPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btImprimir, Me.separador1, Me.btFechar})
        Me.tsMenuPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.tsMenuPrincipal.Name = "tsMenuPrincipal"
        Me.tsMenuPrincipal.Size = New System.Drawing.Size(275, 54)
        Me.tsMenuPrincipal.TabIndex = 23
        Me.tsMenuPrincipal.Text = "ToolStrip1"
        '
        'btImprimir
        '
        Me.btImprimir.Image = CType(resources.GetObject("btImprimir.Image"), System.Drawing.Image)
        Me.btImprimir.ImageTransparentColor = System.Drawing.Color.Silver
        Me.btImprimir.Name = "btImprimir"
        Me.btImprimir.Size = New System.Drawing.Size(57, 51)
        Me.btImprimir.Text = "&Imprimir"
        Me.btImprimir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'separador1
        '
        Me.separador1.Name = "separador1"
        Me.separador1.Size = New System.Drawing.Size(6, 54)
        '
        'btFechar
        '
        Me.btFechar.Image = CType(resources.GetObject("btFechar.Image"), System.Drawing.Image)
        Me.btFechar.ImageTransparentColor = System.Drawing.Color.Silver
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(46, 51)
        Me.btFechar.Text = "&Fechar"
        Me.btFechar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'frmRelTotDepre
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(275, 118)
        Me.Controls.Add(Me.gbOpcoesImpressao)
        Me.Controls.Add(Me.tsMenuPrincipal)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRelTotDepre"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Relatório UCs 100% Depreciadas no Mês"
        Me.gbOpcoesImpressao.ResumeLayout(False)
        Me.gbOpcoesImpressao.PerformLayout()
        Me.tsMenuPrincipal.ResumeLayout(False)
        Me.tsMenuPrincipal.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbOpcoesImpressao As System.Windows.Forms.GroupBox
    Friend WithEvents tsMenuPrincipal As System.Windows.Forms.ToolStrip
    Friend WithEvents btImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents separador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents rdbCmc As System.Windows.Forms.RadioButton
    Friend WithEvents rdbOriginal As System.Windows.Forms.RadioButton
End Class
