' Campo de data que aceita vazio: digita-se dd/MM/yyyy ou escolhe-se no calendário ao lado.
Public Class useDateTimePicker

    ' Nothing quando o campo não tem uma data completa.
    Public Property Value As Date?
        Get
            Dim data As Date
            If Date.TryParseExact(txtData.Text, "dd/MM/yyyy", Nothing, Globalization.DateTimeStyles.None, data) Then Return data
            Return Nothing
        End Get
        Set(ByVal valor As Date?)
            If valor.HasValue Then
                txtData.Text = Format(valor.Value, "dd/MM/yyyy")
            Else
                txtData.Text = ""
            End If
        End Set
    End Property

    ' A data como dd/MM/yyyy, ou vazio quando o campo não tem uma data válida.
    <System.ComponentModel.Browsable(True)> _
    Public Overrides Property Text As String
        Get
            If Value.HasValue Then Return Format(Value.Value, "dd/MM/yyyy")
            Return ""
        End Get
        Set(ByVal valor As String)
            txtData.Text = valor
        End Set
    End Property

    Private Sub dtpCalendario_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpCalendario.ValueChanged
        Value = dtpCalendario.Value.Date
    End Sub

End Class
