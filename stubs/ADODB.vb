' Stand-in for the ADODB COM library, which cannot run here: hands on to MySqlConnector.
' A Recordset reads every row of its result when it opens and then walks that copy.
Imports MySqlConnector

Namespace ADODB

    ''' <summary>Column and parameter types, with ADO's numeric values.</summary>
    Public Enum DataTypeEnum
        adEmpty = 0
        adSmallInt = 2
        adInteger = 3
        adSingle = 4
        adDouble = 5
        adDate = 7
        adBoolean = 11
        adDecimal = 14
        adTinyInt = 16
        adUnsignedTinyInt = 17
        adUnsignedInt = 19
        adBigInt = 20
        adUnsignedBigInt = 21
        adChar = 129
        adDBDate = 133
        adDBTime = 134
        adDBTimeStamp = 135
        adVarChar = 200
        adLongVarChar = 201
        adText = 202
        adVarBinary = 204
        adLongVarBinary = 205
    End Enum

    ''' <summary>Messages of the errors ADO raises in the same situations.</summary>
    Friend Module MensagensAdo
        Friend Const SemRegistroAtual As String = "Either BOF or EOF is True, or the current record has been deleted. Requested operation requires a current record."
        Friend Const ObjetoFechado As String = "Operation is not allowed when the object is closed."
        Friend Const ObjetoAberto As String = "Operation is not allowed when the object is open."
        Friend Const ItemInexistente As String = "Item cannot be found in the collection corresponding to the requested name or ordinal."
    End Module

    ''' <summary>A connection to a MySQL/MariaDB server.</summary>
    Public Class Connection
        Private _conexao As MySqlConnection

        ''' <summary>Opens the connection. ConnectionString is a MySqlConnector connection string.</summary>
        Public Sub Open(ConnectionString As String)
            If _conexao IsNot Nothing Then Throw New InvalidOperationException(ObjetoAberto)
            Dim construtor As New MySqlConnectionStringBuilder(ConnectionString)
            construtor.AllowUserVariables = True
            construtor.ConvertZeroDateTime = True
            ' CHAR(36) columns stay strings, as they were under ADO.
            construtor.GuidFormat = MySqlGuidFormat.None
            Dim conexao As New MySqlConnection(construtor.ConnectionString)
            Try
                conexao.Open()
            Catch
                conexao.Dispose()
                Throw
            End Try
            _conexao = conexao
        End Sub

        ''' <summary>Closes the connection; nothing happens when it is already closed.</summary>
        Public Sub Close()
            ' An already closed connection is just left as it is here, while ADO raises its
            ' closed-object error when Close is called on a closed Connection.
            If _conexao Is Nothing Then Return
            _conexao.Dispose()
            _conexao = Nothing
        End Sub

        ''' <summary>1 when open, 0 when closed.</summary>
        Public ReadOnly Property State As Integer
            Get
                If _conexao IsNot Nothing AndAlso _conexao.State = ConnectionState.Open Then Return 1
                Return 0
            End Get
        End Property

        Friend Function ConexaoAberta() As MySqlConnection
            If State <> 1 Then Throw New InvalidOperationException(ObjetoFechado)
            Return _conexao
        End Function
    End Class

    Public Class Parameter
        Public Property Value As Object
    End Class

    Public Class Parameters
        Implements IEnumerable(Of Parameter)

        Private ReadOnly _itens As New List(Of Parameter)

        Public Sub Append(p As Parameter)
            If p Is Nothing Then Throw New ArgumentNullException(NameOf(p))
            _itens.Add(p)
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of Parameter) Implements IEnumerable(Of Parameter).GetEnumerator
            Return _itens.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    ''' <summary>A statement whose ? placeholders are bound, in order, to its Parameters.</summary>
    Public Class Command
        Private ReadOnly _parametros As New Parameters()

        Public Property ActiveConnection As Connection
        Public Property CommandText As String

        Public ReadOnly Property Parameters As Parameters
            Get
                Return _parametros
            End Get
        End Property

        Public Function CreateParameter(Optional Name As String = "",
                                        Optional Type As DataTypeEnum = DataTypeEnum.adEmpty,
                                        Optional Direction As Integer = 1,
                                        Optional Size As Integer = 0,
                                        Optional Value As Object = Nothing) As Parameter
            ' Only Value is kept: Name, Type, Direction and Size are ignored here, whereas ADO
            ' stores them on the Parameter it returns.
            Return New Parameter With {.Value = Value}
        End Function

        ''' <summary>Runs the statement; same result rules as Connection.Execute.</summary>
        Public Function Execute() As Recordset
            Dim rs As New Recordset()
            rs.Open(Me)
            If rs.Fields.Count = 0 Then rs.Close()
            Return rs
        End Function
    End Class

    Public Class Field
        Private ReadOnly _dono As Recordset
        Private ReadOnly _indice As Integer
        Private ReadOnly _nome As String
        Private ReadOnly _tipo As DataTypeEnum

        Friend Sub New(dono As Recordset, indice As Integer, nome As String, tipo As DataTypeEnum)
            _dono = dono
            _indice = indice
            _nome = nome
            _tipo = tipo
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return _nome
            End Get
        End Property

        Public ReadOnly Property Type As DataTypeEnum
            Get
                Return _tipo
            End Get
        End Property

        ''' <summary>The value in the current record (DBNull.Value for NULL).</summary>
        Public ReadOnly Property Value As Object
            Get
                Return _dono.ValorAtual(_indice)
            End Get
        End Property
    End Class

    Public Class Fields
        Private ReadOnly _itens As New List(Of Field)

        Friend Sub New()
        End Sub

        Friend Sub Adicionar(f As Field)
            _itens.Add(f)
        End Sub

        Friend ReadOnly Property Count As Integer
            Get
                Return _itens.Count
            End Get
        End Property

        ''' <summary>A field by name (case-insensitive) or by zero-based position.</summary>
        Default Public ReadOnly Property Item(index As Object) As Field
            Get
                If TypeOf index Is String Then
                    Dim nome As String = CStr(index)
                    For Each f As Field In _itens
                        If String.Equals(f.Name, nome, StringComparison.OrdinalIgnoreCase) Then Return f
                    Next
                    Throw New IndexOutOfRangeException(ItemInexistente)
                End If
                If index Is Nothing OrElse Not IsNumeric(index) Then Throw New IndexOutOfRangeException(ItemInexistente)
                Dim posicao As Integer = CInt(index)
                If posicao < 0 OrElse posicao >= _itens.Count Then Throw New IndexOutOfRangeException(ItemInexistente)
                Return _itens(posicao)
            End Get
        End Property
    End Class

    ''' <summary>The rows of one result, all read when it opens.</summary>
    Public Class Recordset
        Private _aberto As Boolean
        Private _campos As New Fields()
        Private _tiposNet As New List(Of System.Type)
        Private _linhas As New List(Of Object())
        Private _posicao As Integer

        ''' <summary>Runs the Command on its own connection with its parameters.</summary>
        Public Sub Open(Source As Command)
            ' An open recordset is closed and reopened here, whereas ADO raises its open-object
            ' error when Open is called on a Recordset that is already open.
            If _aberto Then Close()
            If Source.ActiveConnection Is Nothing Then Throw New InvalidOperationException(ObjetoFechado)
            Carregar(Source.ActiveConnection.ConexaoAberta(), Source.CommandText, Source.Parameters)
        End Sub

        Private Sub Carregar(conexao As MySqlConnection, sql As String, parametros As Parameters)
            Dim campos As New Fields()
            Dim tiposNet As New List(Of System.Type)
            Dim linhas As New List(Of Object())

            Using comando As New MySqlCommand(sql, conexao)
                For Each p As Parameter In parametros
                    ' An unnamed MySqlParameter takes the next ? placeholder.
                    Dim mp As New MySqlParameter()
                    mp.Value = If(p.Value Is Nothing, DBNull.Value, p.Value)
                    comando.Parameters.Add(mp)
                Next
                Using leitor As MySqlDataReader = comando.ExecuteReader()
                    Do
                        If leitor.FieldCount > 0 Then
                            Dim esquema As DataTable = leitor.GetSchemaTable()
                            For i As Integer = 0 To leitor.FieldCount - 1
                                Dim tipoMySql As MySqlDbType = CType(CInt(esquema.Rows(i)("ProviderType")), MySqlDbType)
                                campos.Adicionar(New Field(Me, i, leitor.GetName(i), TipoAdo(tipoMySql)))
                                tiposNet.Add(leitor.GetFieldType(i))
                            Next
                            While leitor.Read()
                                Dim valores(leitor.FieldCount - 1) As Object
                                leitor.GetValues(valores)
                                linhas.Add(valores)
                            End While
                            ' Only the first result that has columns is kept and any later results
                            ' of the statement are dropped, while ADO would reach them through
                            ' NextRecordset.
                            Exit Do
                        End If
                    Loop While leitor.NextResult()
                End Using
            End Using

            _campos = campos
            _tiposNet = tiposNet
            _linhas = linhas
            _posicao = 0
            _aberto = True
        End Sub

        Private Shared Function TipoAdo(tipo As MySqlDbType) As DataTypeEnum
            Select Case tipo
                Case MySqlDbType.Double : Return DataTypeEnum.adDouble
                Case MySqlDbType.Float : Return DataTypeEnum.adSingle
                Case MySqlDbType.Decimal, MySqlDbType.NewDecimal : Return DataTypeEnum.adDecimal
                Case MySqlDbType.Int32, MySqlDbType.Int24, MySqlDbType.UInt16, MySqlDbType.Year : Return DataTypeEnum.adInteger
                Case MySqlDbType.UInt32, MySqlDbType.UInt24 : Return DataTypeEnum.adUnsignedInt
                Case MySqlDbType.Int16 : Return DataTypeEnum.adSmallInt
                Case MySqlDbType.Byte : Return DataTypeEnum.adTinyInt
                Case MySqlDbType.UByte : Return DataTypeEnum.adUnsignedTinyInt
                Case MySqlDbType.Bool : Return DataTypeEnum.adBoolean
                Case MySqlDbType.Int64 : Return DataTypeEnum.adBigInt
                Case MySqlDbType.UInt64, MySqlDbType.Bit : Return DataTypeEnum.adUnsignedBigInt
                Case MySqlDbType.String, MySqlDbType.Enum, MySqlDbType.Set, MySqlDbType.Guid : Return DataTypeEnum.adChar
                Case MySqlDbType.VarChar, MySqlDbType.VarString : Return DataTypeEnum.adVarChar
                Case MySqlDbType.TinyText, MySqlDbType.Text, MySqlDbType.MediumText, MySqlDbType.LongText, MySqlDbType.JSON : Return DataTypeEnum.adText
                Case MySqlDbType.Date, MySqlDbType.Newdate : Return DataTypeEnum.adDBDate
                Case MySqlDbType.DateTime, MySqlDbType.Timestamp : Return DataTypeEnum.adDBTimeStamp
                Case MySqlDbType.Time : Return DataTypeEnum.adDBTime
                Case MySqlDbType.Binary, MySqlDbType.VarBinary : Return DataTypeEnum.adVarBinary
                Case MySqlDbType.TinyBlob, MySqlDbType.Blob, MySqlDbType.MediumBlob, MySqlDbType.LongBlob, MySqlDbType.Geometry : Return DataTypeEnum.adLongVarBinary
                Case Else : Return DataTypeEnum.adEmpty
            End Select
        End Function

        ''' <summary>Closes the recordset; nothing happens when it is already closed.</summary>
        Public Sub Close()
            ' Closing a recordset that is already closed does nothing here, whereas ADO raises its
            ' closed-object error.
            _aberto = False
            _campos = New Fields()
            _tiposNet = New List(Of System.Type)
            _linhas = New List(Of Object())
            _posicao = 0
        End Sub

        Public ReadOnly Property EOF As Boolean
            Get
                ExigirAberto()
                Return _posicao >= _linhas.Count
            End Get
        End Property

        Public ReadOnly Property RecordCount As Integer
            Get
                ExigirAberto()
                ' This is always the number of rows read, while ADO can give -1 for a forward-only
                ' server cursor.
                Return _linhas.Count
            End Get
        End Property

        Public Sub MoveNext()
            ExigirAberto()
            If _posicao >= _linhas.Count Then Throw New InvalidOperationException(SemRegistroAtual)
            _posicao += 1
        End Sub

        ''' <summary>The columns of the result (empty when closed or when the statement returned no rows set).</summary>
        Public ReadOnly Property Fields As Fields
            Get
                Return _campos
            End Get
        End Property

        Friend Function ValorAtual(indice As Integer) As Object
            ExigirAberto()
            If _posicao < 0 OrElse _posicao >= _linhas.Count Then Throw New InvalidOperationException(SemRegistroAtual)
            Return _linhas(_posicao)(indice)
        End Function

        ''' <summary>A copy of all rows, with the column names and .NET types.</summary>
        Public Function ToDataTable() As DataTable
            ExigirAberto()
            Dim tabela As New DataTable()
            For i As Integer = 0 To _campos.Count - 1
                Dim nome As String = _campos(i).Name
                Dim unico As String = nome
                Dim n As Integer = 1
                While tabela.Columns.Contains(unico)
                    unico = nome & "_" & n
                    n += 1
                End While
                tabela.Columns.Add(unico, _tiposNet(i))
            Next
            For Each linha As Object() In _linhas
                tabela.Rows.Add(DirectCast(linha.Clone(), Object()))
            Next
            Return tabela
        End Function

        Private Sub ExigirAberto()
            If Not _aberto Then Throw New InvalidOperationException(ObjetoFechado)
        End Sub
    End Class

End Namespace
