' Stand-in for the Crystal Reports engine and viewer, which are not rebuilt here: no .rpt file is read.
' A ReportDocument keeps a copy of its data, its parameters and its subreports, and renders them as plain text.
Imports System.Collections.Specialized
Imports System.Globalization
Imports System.IO

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Private _arquivo As String
        Private _tabela As DataTable
        Private ReadOnly _subrelatorios As New Subreports()
        ' Report parameters by name, in the order they were first set.
        Private ReadOnly _parametros As New OrderedDictionary(StringComparer.OrdinalIgnoreCase)

        ''' <summary>Keeps the file name; the file itself is not read.</summary>
        Public Sub Load(filename As String)
            _arquivo = filename
        End Sub

        ''' <summary>
        ''' Copies the rows of an ADODB.Recordset, of a DataTable, or of a DataSet (its first table
        ''' with rows, else its first table).
        ''' </summary>
        Public Sub SetDataSource(dataSet As Object)
            If dataSet Is Nothing Then Throw New ArgumentNullException(NameOf(dataSet))
            If TypeOf dataSet Is ADODB.Recordset Then
                _tabela = DirectCast(dataSet, ADODB.Recordset).ToDataTable()
            ElseIf TypeOf dataSet Is DataTable Then
                _tabela = DirectCast(dataSet, DataTable).Copy()
            ElseIf TypeOf dataSet Is DataSet Then
                Dim ds As DataSet = DirectCast(dataSet, DataSet)
                If ds.Tables.Count = 0 Then Throw New ArgumentException("The DataSet has no tables.", NameOf(dataSet))
                Dim escolhida As DataTable = ds.Tables(0)
                For Each t As DataTable In ds.Tables
                    If t.Rows.Count > 0 Then
                        escolhida = t
                        Exit For
                    End If
                Next
                _tabela = escolhida.Copy()
            Else
                Throw New ArgumentException("Unsupported data source: " & dataSet.GetType().FullName, NameOf(dataSet))
            End If
        End Sub

        ''' <summary>The copied rows (Nothing before SetDataSource).</summary>
        Friend ReadOnly Property Table As DataTable
            Get
                Return _tabela
            End Get
        End Property

        Public ReadOnly Property Subreports As Subreports
            Get
                Return _subrelatorios
            End Get
        End Property

        Public Sub SetParameterValue(name As String, value As Object)
            _parametros(name) = value
        End Sub

        ''' <summary>The report as plain text, lines separated by vbCrLf.</summary>
        Friend Function ToText() As String
            Dim linhas As New List(Of String)
            linhas.Add("Relatório: " & If(_arquivo Is Nothing, "", Path.GetFileName(_arquivo.Replace("\"c, "/"c))))
            For Each par As DictionaryEntry In _parametros
                linhas.Add(par.Key & " = " & Formatar(par.Value))
            Next
            For Each nome As String In _subrelatorios.Nomes
                Dim t As DataTable = _subrelatorios(nome).Table
                If t Is Nothing Then Continue For
                linhas.Add(nome & ":")
                For Each linha As DataRow In t.Rows
                    Dim partes As New List(Of String)
                    For Each c As DataColumn In t.Columns
                        partes.Add(c.ColumnName & "=" & Formatar(linha(c)))
                    Next
                    linhas.Add(String.Join("; ", partes))
                Next
            Next
            If _tabela IsNot Nothing Then
                linhas.Add(String.Join(" | ", _tabela.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName)))
                For Each linha As DataRow In _tabela.Rows
                    linhas.Add(String.Join(" | ", linha.ItemArray.Select(Function(v) Formatar(v))))
                Next
            End If
            Return String.Join(vbCrLf, linhas)
        End Function

        Private Shared Function Formatar(valor As Object) As String
            If valor Is Nothing OrElse TypeOf valor Is DBNull Then Return ""
            If TypeOf valor Is Date Then
                Dim d As Date = CDate(valor)
                If d.TimeOfDay = TimeSpan.Zero Then Return d.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
                Return d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
            End If
            Return Convert.ToString(valor, CultureInfo.InvariantCulture)
        End Function
    End Class

    ''' <summary>Subreports by name; a name used for the first time creates its subreport.</summary>
    Public Class Subreports
        Private ReadOnly _nomes As New List(Of String)
        Private ReadOnly _itens As New Dictionary(Of String, ReportDocument)(StringComparer.OrdinalIgnoreCase)

        Friend Sub New()
        End Sub

        Default Public ReadOnly Property Item(name As String) As ReportDocument
            Get
                If name Is Nothing Then Throw New ArgumentNullException(NameOf(name))
                Dim sub1 As ReportDocument = Nothing
                If Not _itens.TryGetValue(name, sub1) Then
                    sub1 = New ReportDocument()
                    _itens.Add(name, sub1)
                    _nomes.Add(name)
                End If
                Return sub1
            End Get
        End Property

        ''' <summary>The names, in the order they were first used.</summary>
        Friend ReadOnly Property Nomes As List(Of String)
            Get
                Return _nomes
            End Get
        End Property
    End Class

End Namespace

Namespace CrystalDecisions.Windows.Forms

    ''' <summary>Shows a ReportDocument as its text (top) and its rows in a grid (below).</summary>
    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly _texto As TextBox
        Private ReadOnly _grade As DataGridView
        Private _fonte As Object

        Public Sub New()
            _grade = New DataGridView() With {
                .Dock = DockStyle.Fill,
                .ReadOnly = True,
                .AutoGenerateColumns = True,
                .AllowUserToAddRows = False,
                .AllowUserToDeleteRows = False
            }
            _texto = New TextBox() With {
                .Dock = DockStyle.Top,
                .Height = 120,
                .Multiline = True,
                .ReadOnly = True,
                .ScrollBars = ScrollBars.Both,
                .WordWrap = False
            }
            ' The grid is added first so that it fills what the text box leaves.
            Controls.Add(_grade)
            Controls.Add(_texto)
        End Sub

        ''' <summary>The report shown; a ReportDocument fills the text box and the grid.</summary>
        Public Property ReportSource As Object
            Get
                Return _fonte
            End Get
            Set(value As Object)
                _fonte = value
                Dim rpt As CrystalDecisions.CrystalReports.Engine.ReportDocument = TryCast(value, CrystalDecisions.CrystalReports.Engine.ReportDocument)
                If rpt Is Nothing Then
                    _texto.Text = ""
                    _grade.DataSource = Nothing
                Else
                    _texto.Text = rpt.ToText()
                    _grade.DataSource = rpt.Table
                End If
            End Set
        End Property

        Public ReadOnly Property TextoRelatorio As String
            Get
                Return _texto.Text
            End Get
        End Property

        Public ReadOnly Property Grade As DataGridView
            Get
                Return _grade
            End Get
        End Property
    End Class

End Namespace
