<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class useDateTimePicker
    Inherits System.Windows.Forms.UserControl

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtData = New System.Windows.Forms.TextBox
        Me.dtpCalendario = New System.Windows.Forms.DateTimePicker
        Me.SuspendLayout()
        '
        'txtData
        '
        Me.txtData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtData.MaxLength = 10
        Me.txtData.Name = "txtData"
        Me.txtData.TabIndex = 0
        '
        'dtpCalendario
        '
        Me.dtpCalendario.Dock = System.Windows.Forms.DockStyle.Right
        Me.dtpCalendario.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpCalendario.Name = "dtpCalendario"
        Me.dtpCalendario.Size = New System.Drawing.Size(18, 20)
        Me.dtpCalendario.TabIndex = 1
        Me.dtpCalendario.TabStop = False
        '
        'useDateTimePicker
        '
        Me.Controls.Add(Me.txtData)
        Me.Controls.Add(Me.dtpCalendario)
        Me.Name = "useDateTimePicker"
        Me.Size = New System.Drawing.Size(91, 20)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtData As System.Windows.Forms.TextBox
    Friend WithEvents dtpCalendario As System.Windows.Forms.DateTimePicker

End Class
