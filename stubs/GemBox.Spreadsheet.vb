' Stand-in for the GemBox.Spreadsheet library, which is not served on NuGet: writes real .xls files through NPOI.
Imports System.IO
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel

Namespace GemBox.Spreadsheet

    Public NotInheritable Class SpreadsheetInfo
        Private Sub New()
        End Sub

        ''' <summary>No key is accepted by this stand-in: always throws.</summary>
        Public Shared Sub SetLicense(key As String)
            Throw New InvalidOperationException("Chave de licença inválida.")
        End Sub
    End Class

    ''' <summary>A workbook, saved in the Excel 97-2003 (.xls) format.</summary>
    Public Class ExcelFile
        Private ReadOnly _pasta As New HSSFWorkbook()
        Private ReadOnly _planilhas As ExcelWorksheetCollection
        Private ReadOnly _estilos As New Dictionary(Of String, ICellStyle)
        Private _fonteNegrito As IFont

        Public Sub New()
            _planilhas = New ExcelWorksheetCollection(Me)
        End Sub

        Public ReadOnly Property Worksheets As ExcelWorksheetCollection
            Get
                Return _planilhas
            End Get
        End Property

        Public Sub SaveXls(path As String)
            Using fluxo As New FileStream(path, FileMode.Create, FileAccess.Write)
                _pasta.Write(fluxo)
            End Using
        End Sub

        Friend ReadOnly Property Pasta As HSSFWorkbook
            Get
                Return _pasta
            End Get
        End Property

        ''' <summary>One shared style per (bold, number format) pair, since .xls allows few styles.</summary>
        Friend Function Estilo(negrito As Boolean, formato As Short) As ICellStyle
            Dim chave As String = negrito.ToString() & "|" & formato.ToString()
            Dim resultado As ICellStyle = Nothing
            If _estilos.TryGetValue(chave, resultado) Then Return resultado
            resultado = _pasta.CreateCellStyle()
            resultado.DataFormat = formato
            If negrito Then
                If _fonteNegrito Is Nothing Then
                    _fonteNegrito = _pasta.CreateFont()
                    _fonteNegrito.Boldweight = CShort(ExcelFont.BoldWeight)
                End If
                resultado.SetFont(_fonteNegrito)
            End If
            _estilos.Add(chave, resultado)
            Return resultado
        End Function

        Friend Function FormatoData(comHora As Boolean) As Short
            Return _pasta.CreateDataFormat().GetFormat(If(comHora, "dd/mm/yyyy hh:mm:ss", "dd/mm/yyyy"))
        End Function
    End Class

    Public Class ExcelWorksheetCollection
        Private ReadOnly _arquivo As ExcelFile

        Friend Sub New(arquivo As ExcelFile)
            _arquivo = arquivo
        End Sub

        Public Function Add(name As String) As ExcelWorksheet
            Return New ExcelWorksheet(_arquivo, _arquivo.Pasta.CreateSheet(name))
        End Function
    End Class

    Public Class ExcelWorksheet
        Private ReadOnly _arquivo As ExcelFile
        Private ReadOnly _folha As ISheet
        Private ReadOnly _celulas As CellRange
        Private ReadOnly _colunas As ExcelColumnCollection

        Friend Sub New(arquivo As ExcelFile, folha As ISheet)
            _arquivo = arquivo
            _folha = folha
            _celulas = New CellRange(Me)
            _colunas = New ExcelColumnCollection(Me)
        End Sub

        ''' <summary>Cells(row, col), both zero-based.</summary>
        Public ReadOnly Property Cells As CellRange
            Get
                Return _celulas
            End Get
        End Property

        ''' <summary>Columns(i), zero-based.</summary>
        Public ReadOnly Property Columns As ExcelColumnCollection
            Get
                Return _colunas
            End Get
        End Property

        Friend ReadOnly Property Arquivo As ExcelFile
            Get
                Return _arquivo
            End Get
        End Property

        Friend ReadOnly Property Folha As ISheet
            Get
                Return _folha
            End Get
        End Property
    End Class

    Public Class CellRange
        Private ReadOnly _planilha As ExcelWorksheet

        Friend Sub New(planilha As ExcelWorksheet)
            _planilha = planilha
        End Sub

        Default Public ReadOnly Property Item(row As Integer, column As Integer) As ExcelCell
            Get
                If row < 0 OrElse column < 0 Then Throw New ArgumentOutOfRangeException(If(row < 0, NameOf(row), NameOf(column)))
                Return New ExcelCell(_planilha, row, column)
            End Get
        End Property
    End Class

    Public Class ExcelColumnCollection
        Private ReadOnly _planilha As ExcelWorksheet

        Friend Sub New(planilha As ExcelWorksheet)
            _planilha = planilha
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As ExcelColumn
            Get
                If index < 0 Then Throw New ArgumentOutOfRangeException(NameOf(index))
                Return New ExcelColumn(_planilha, index)
            End Get
        End Property
    End Class

    Public Class ExcelColumn
        Private ReadOnly _planilha As ExcelWorksheet
        Private ReadOnly _indice As Integer

        Friend Sub New(planilha As ExcelWorksheet, indice As Integer)
            _planilha = planilha
            _indice = indice
        End Sub

        ''' <summary>Fits the width to the contents; skipped where no font metrics are available.</summary>
        Public Sub AutoFit()
            Try
                _planilha.Folha.AutoSizeColumn(_indice)
            Catch ex As Exception
                Trace.WriteLine("AutoFit ignored: " & ex.Message)
            End Try
        End Sub
    End Class

    Public Class ExcelCell
        Private ReadOnly _planilha As ExcelWorksheet
        Private ReadOnly _linha As Integer
        Private ReadOnly _coluna As Integer

        Friend Sub New(planilha As ExcelWorksheet, linha As Integer, coluna As Integer)
            _planilha = planilha
            _linha = linha
            _coluna = coluna
        End Sub

        Friend Function Celula() As ICell
            Dim folha As ISheet = _planilha.Folha
            Dim r As IRow = If(folha.GetRow(_linha), folha.CreateRow(_linha))
            Return If(r.GetCell(_coluna), r.CreateCell(_coluna))
        End Function

        ''' <summary>
        ''' Numbers become numeric cells, dates date cells, Boolean a logical cell, strings text cells,
        ''' Nothing/DBNull a blank cell; anything else is written as its ToString.
        ''' </summary>
        Public WriteOnly Property Value As Object
            Set(valor As Object)
                Dim c As ICell = Celula()
                ' Only boldness carries over when a value is written, and any other number format
                ' on the cell is replaced (general for non-dates), whereas GemBox keeps a cell's
                ' style when its value changes.
                Dim negrito As Boolean = EhNegrito(c)
                Dim arquivo As ExcelFile = _planilha.Arquivo
                If valor Is Nothing OrElse TypeOf valor Is DBNull Then
                    c.SetCellType(CellType.Blank)
                    c.CellStyle = arquivo.Estilo(negrito, 0)
                ElseIf TypeOf valor Is Date Then
                    Dim d As Date = CDate(valor)
                    c.SetCellValue(d)
                    c.CellStyle = arquivo.Estilo(negrito, arquivo.FormatoData(d.TimeOfDay <> TimeSpan.Zero))
                ElseIf TypeOf valor Is Boolean Then
                    c.SetCellValue(CBool(valor))
                    c.CellStyle = arquivo.Estilo(negrito, 0)
                ElseIf TypeOf valor Is String Then
                    c.SetCellValue(CStr(valor))
                    c.CellStyle = arquivo.Estilo(negrito, 0)
                ElseIf TypeOf valor Is Double OrElse TypeOf valor Is Single OrElse TypeOf valor Is Decimal OrElse
                       TypeOf valor Is Integer OrElse TypeOf valor Is Long OrElse TypeOf valor Is Short OrElse
                       TypeOf valor Is Byte OrElse TypeOf valor Is SByte OrElse TypeOf valor Is UInteger OrElse
                       TypeOf valor Is ULong OrElse TypeOf valor Is UShort Then
                    c.SetCellValue(Convert.ToDouble(valor, Globalization.CultureInfo.InvariantCulture))
                    c.CellStyle = arquivo.Estilo(negrito, 0)
                Else
                    c.SetCellValue(valor.ToString())
                    c.CellStyle = arquivo.Estilo(negrito, 0)
                End If
            End Set
        End Property

        Public ReadOnly Property Style As CellStyle
            Get
                Return New CellStyle(Me)
            End Get
        End Property

        Friend Function EhNegrito(c As ICell) As Boolean
            Return c.CellStyle.GetFont(_planilha.Arquivo.Pasta).Boldweight >= ExcelFont.BoldWeight
        End Function

        Friend Sub DefinirNegrito(negrito As Boolean)
            Dim c As ICell = Celula()
            c.CellStyle = _planilha.Arquivo.Estilo(negrito, c.CellStyle.DataFormat)
        End Sub
    End Class

    Public Class CellStyle
        Private ReadOnly _celula As ExcelCell

        Friend Sub New(celula As ExcelCell)
            _celula = celula
        End Sub

        Public ReadOnly Property Font As ExcelFont
            Get
                Return New ExcelFont(_celula)
            End Get
        End Property
    End Class

    Public Class ExcelFont
        Public Const BoldWeight As Integer = 700

        Private ReadOnly _celula As ExcelCell

        Friend Sub New(celula As ExcelCell)
            _celula = celula
        End Sub

        ''' <summary>BoldWeight (700) or more makes the cell's font bold; less makes it normal.</summary>
        Public WriteOnly Property Weight As Integer
            Set(value As Integer)
                ' Only bold or normal is kept, so 800 ends in the same style as 700 and 500 ends
                ' as normal, while GemBox stores the weight given and lets it be read back.
                _celula.DefinirNegrito(value >= BoldWeight)
            End Set
        End Property
    End Class

End Namespace
