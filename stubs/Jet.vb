' Stand-in for the Jet/Access OLE DB provider (System.Data.OleDb with Microsoft.Jet.OLEDB.4.0),
' which Mono does not implement. The program reaches it through the project import alias
' OleDb=Jet. A connection opens the Data Source of the Jet connection string as a SQLite file
' through Mono's own Mono.Data.Sqlite; provider, user and password are ignored. Each command
' rewrites the Jet SQL that the program sends into SQLite's dialect before it runs.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Jet

    Public Class OleDbConnection
        Implements IDbConnection

        Friend ReadOnly Inner As New SqliteConnection()
        Private m_ConnectionString As String = ""

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Property ConnectionString() As String Implements IDbConnection.ConnectionString
            Get
                Return m_ConnectionString
            End Get
            Set(ByVal value As String)
                m_ConnectionString = value
                Dim m As Match = Regex.Match(value, "Data Source\s*=\s*([^;]*)", RegexOptions.IgnoreCase)
                ' Only the Data Source value is kept, and its backslashes become slashes.
                ' FailIfMissing makes opening a missing file fail, as Jet does, instead of SQLite
                ' creating a new empty database. An absent Data Source leaves an empty path.
                Inner.ConnectionString = "Data Source=" & m.Groups(1).Value.Trim().Replace("\", "/") & ";Version=3;FailIfMissing=True;Default Timeout=10;Journal Mode=Wal"
            End Set
        End Property

        Public ReadOnly Property DataSource() As String
            Get
                Return Inner.DataSource
            End Get
        End Property

        Public ReadOnly Property ConnectionTimeout() As Integer Implements IDbConnection.ConnectionTimeout
            Get
                Return Inner.ConnectionTimeout
            End Get
        End Property

        Public ReadOnly Property Database() As String Implements IDbConnection.Database
            Get
                Return Inner.Database
            End Get
        End Property

        Public ReadOnly Property State() As ConnectionState Implements IDbConnection.State
            Get
                Return Inner.State
            End Get
        End Property

        Public Sub Open() Implements IDbConnection.Open
            Inner.Open()
        End Sub

        Public Sub Close() Implements IDbConnection.Close
            Inner.Close()
        End Sub

        Public Sub ChangeDatabase(ByVal databaseName As String) Implements IDbConnection.ChangeDatabase
            Inner.ChangeDatabase(databaseName)
        End Sub

        Public Function BeginTransaction() As IDbTransaction Implements IDbConnection.BeginTransaction
            Return Inner.BeginTransaction()
        End Function

        Public Function BeginTransaction(ByVal il As IsolationLevel) As IDbTransaction Implements IDbConnection.BeginTransaction
            Return Inner.BeginTransaction(il)
        End Function

        Public Function CreateCommand() As IDbCommand Implements IDbConnection.CreateCommand
            Return New OleDbCommand("", Me)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

    Public Class OleDbCommand
        Implements IDbCommand

        Private ReadOnly m_Inner As New SqliteCommand()
        Private m_Connection As OleDbConnection
        Private m_CommandText As String = ""

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String)
            CommandText = cmdText
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Property CommandText() As String Implements IDbCommand.CommandText
            Get
                Return m_CommandText
            End Get
            Set(ByVal value As String)
                m_CommandText = value
                m_Inner.CommandText = ToSqlite(value)
            End Set
        End Property

        Public Property Connection() As IDbConnection Implements IDbCommand.Connection
            Get
                Return m_Connection
            End Get
            Set(ByVal value As IDbConnection)
                m_Connection = DirectCast(value, OleDbConnection)
                m_Inner.Connection = If(m_Connection Is Nothing, Nothing, m_Connection.Inner)
            End Set
        End Property

        Public Property CommandTimeout() As Integer Implements IDbCommand.CommandTimeout
            Get
                Return m_Inner.CommandTimeout
            End Get
            Set(ByVal value As Integer)
                m_Inner.CommandTimeout = value
            End Set
        End Property

        Public Property CommandType() As CommandType Implements IDbCommand.CommandType
            Get
                Return m_Inner.CommandType
            End Get
            Set(ByVal value As CommandType)
                m_Inner.CommandType = value
            End Set
        End Property

        Public ReadOnly Property Parameters() As IDataParameterCollection Implements IDbCommand.Parameters
            Get
                Return m_Inner.Parameters
            End Get
        End Property

        Public Property Transaction() As IDbTransaction Implements IDbCommand.Transaction
            Get
                Return m_Inner.Transaction
            End Get
            Set(ByVal value As IDbTransaction)
                m_Inner.Transaction = DirectCast(value, SqliteTransaction)
            End Set
        End Property

        Public Property UpdatedRowSource() As UpdateRowSource Implements IDbCommand.UpdatedRowSource
            Get
                Return m_Inner.UpdatedRowSource
            End Get
            Set(ByVal value As UpdateRowSource)
                m_Inner.UpdatedRowSource = value
            End Set
        End Property

        Public Sub Cancel() Implements IDbCommand.Cancel
            m_Inner.Cancel()
        End Sub

        Public Sub Prepare() Implements IDbCommand.Prepare
            m_Inner.Prepare()
        End Sub

        Public Function CreateParameter() As IDbDataParameter Implements IDbCommand.CreateParameter
            Return m_Inner.CreateParameter()
        End Function

        Public Function ExecuteNonQuery() As Integer Implements IDbCommand.ExecuteNonQuery
            Return m_Inner.ExecuteNonQuery()
        End Function

        Public Function ExecuteScalar() As Object Implements IDbCommand.ExecuteScalar
            Return m_Inner.ExecuteScalar()
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(m_Inner.ExecuteReader())
        End Function

        Public Function ExecuteReader(ByVal behavior As CommandBehavior) As OleDbDataReader
            Return New OleDbDataReader(m_Inner.ExecuteReader(behavior))
        End Function

        Private Function IDbCommand_ExecuteReader() As IDataReader Implements IDbCommand.ExecuteReader
            Return ExecuteReader()
        End Function

        Private Function IDbCommand_ExecuteReader(ByVal behavior As CommandBehavior) As IDataReader Implements IDbCommand.ExecuteReader
            Return ExecuteReader(behavior)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            m_Inner.Dispose()
        End Sub

        ''' <summary>
        ''' Rewrites the Jet forms that SQLite reads otherwise or not at all.
        ''' </summary>
        Public Shared Function ToSqlite(ByVal sql As String) As String
            If sql Is Nothing Then Return Nothing
            Dim s As String = Regex.Replace(sql, "\bDELETE\s+\*\s+FROM\b", "DELETE FROM", RegexOptions.IgnoreCase)
            ' Rnd(...) with nested parentheses, e.g. Rnd(-10000000*TimeValue(Now())*[Qq_QuestCode]).
            s = Regex.Replace(s, "\bRnd\s*\((?>[^()]+|\((?<d>)|\)(?<-d>))*(?(d)(?!))\)", "random()", RegexOptions.IgnoreCase)
            ' Only a TOP right after the leading SELECT or SELECT DISTINCT is rewritten. A TOP in
            ' a subquery reaches SQLite unchanged. For example, "SELECT TOP 5 a FROM t;" keeps
            ' "SELECT " from group 1, trims the trailing semicolon from "a FROM t;", and becomes
            ' "SELECT a FROM t LIMIT 5".
            Dim top As Match = Regex.Match(s, "^(\s*SELECT\s+(?:DISTINCT\s+)?)TOP\s+(\d+)\s+", RegexOptions.IgnoreCase)
            If top.Success Then
                s = top.Groups(1).Value & s.Substring(top.Length).TrimEnd(" "c, ";"c) & " LIMIT " & top.Groups(2).Value
            End If
            Return s
        End Function
    End Class

    ''' <summary>
    ''' Reads the rows of a SQLite reader as Jet's reader would hand them on.
    ''' </summary>
    Public Class OleDbDataReader
        Implements IDataReader

        Private ReadOnly m_Inner As SqliteDataReader

        Friend Sub New(ByVal inner As SqliteDataReader)
            m_Inner = inner
        End Sub

        Public ReadOnly Property HasRows() As Boolean
            Get
                Return m_Inner.HasRows
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal i As Integer) As Object Implements IDataRecord.Item
            Get
                Return m_Inner(i)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal name As String) As Object Implements IDataRecord.Item
            Get
                Return m_Inner(name)
            End Get
        End Property

        Public ReadOnly Property Depth() As Integer Implements IDataReader.Depth
            Get
                Return m_Inner.Depth
            End Get
        End Property

        Public ReadOnly Property IsClosed() As Boolean Implements IDataReader.IsClosed
            Get
                Return m_Inner.IsClosed
            End Get
        End Property

        Public ReadOnly Property RecordsAffected() As Integer Implements IDataReader.RecordsAffected
            Get
                Return m_Inner.RecordsAffected
            End Get
        End Property

        Public ReadOnly Property FieldCount() As Integer Implements IDataRecord.FieldCount
            Get
                Return m_Inner.FieldCount
            End Get
        End Property

        Public Function Read() As Boolean Implements IDataReader.Read
            Return m_Inner.Read()
        End Function

        Public Function NextResult() As Boolean Implements IDataReader.NextResult
            Return m_Inner.NextResult()
        End Function

        Public Sub Close() Implements IDataReader.Close
            m_Inner.Close()
        End Sub

        Public Function GetSchemaTable() As DataTable Implements IDataReader.GetSchemaTable
            Return m_Inner.GetSchemaTable()
        End Function

        ''' <summary>
        ''' The real OleDb typed getters throw InvalidCastException when the column is not already
        ''' of the asked type. These getters instead convert the raw value with Visual Basic's
        ''' conversion functions. For example, SQLite's Int64 integers and text still come back as
        ''' Boolean, Integer, Date and so on.
        ''' </summary>
        Public Function GetBoolean(ByVal i As Integer) As Boolean Implements IDataRecord.GetBoolean
            Return CBool(m_Inner.GetValue(i))
        End Function

        Public Function GetByte(ByVal i As Integer) As Byte Implements IDataRecord.GetByte
            Return CByte(m_Inner.GetValue(i))
        End Function

        Public Function GetBytes(ByVal i As Integer, ByVal fieldOffset As Long, ByVal buffer() As Byte, ByVal bufferoffset As Integer, ByVal length As Integer) As Long Implements IDataRecord.GetBytes
            Return m_Inner.GetBytes(i, fieldOffset, buffer, bufferoffset, length)
        End Function

        Public Function GetChar(ByVal i As Integer) As Char Implements IDataRecord.GetChar
            Return m_Inner.GetChar(i)
        End Function

        Public Function GetChars(ByVal i As Integer, ByVal fieldoffset As Long, ByVal buffer() As Char, ByVal bufferoffset As Integer, ByVal length As Integer) As Long Implements IDataRecord.GetChars
            Return m_Inner.GetChars(i, fieldoffset, buffer, bufferoffset, length)
        End Function

        Public Function GetData(ByVal i As Integer) As IDataReader Implements IDataRecord.GetData
            Return m_Inner.GetData(i)
        End Function

        Public Function GetDataTypeName(ByVal i As Integer) As String Implements IDataRecord.GetDataTypeName
            Return m_Inner.GetDataTypeName(i)
        End Function

        Public Function GetDateTime(ByVal i As Integer) As Date Implements IDataRecord.GetDateTime
            Return CDate(m_Inner.GetValue(i))
        End Function

        Public Function GetDecimal(ByVal i As Integer) As Decimal Implements IDataRecord.GetDecimal
            Return CDec(m_Inner.GetValue(i))
        End Function

        Public Function GetDouble(ByVal i As Integer) As Double Implements IDataRecord.GetDouble
            Return CDbl(m_Inner.GetValue(i))
        End Function

        Public Function GetFieldType(ByVal i As Integer) As Type Implements IDataRecord.GetFieldType
            Return m_Inner.GetFieldType(i)
        End Function

        Public Function GetFloat(ByVal i As Integer) As Single Implements IDataRecord.GetFloat
            Return CSng(m_Inner.GetValue(i))
        End Function

        Public Function GetGuid(ByVal i As Integer) As Guid Implements IDataRecord.GetGuid
            Return m_Inner.GetGuid(i)
        End Function

        Public Function GetInt16(ByVal i As Integer) As Short Implements IDataRecord.GetInt16
            Return CShort(m_Inner.GetValue(i))
        End Function

        Public Function GetInt32(ByVal i As Integer) As Integer Implements IDataRecord.GetInt32
            Return CInt(m_Inner.GetValue(i))
        End Function

        Public Function GetInt64(ByVal i As Integer) As Long Implements IDataRecord.GetInt64
            Return CLng(m_Inner.GetValue(i))
        End Function

        Public Function GetName(ByVal i As Integer) As String Implements IDataRecord.GetName
            Return m_Inner.GetName(i)
        End Function

        Public Function GetOrdinal(ByVal name As String) As Integer Implements IDataRecord.GetOrdinal
            Return m_Inner.GetOrdinal(name)
        End Function

        Public Function GetString(ByVal i As Integer) As String Implements IDataRecord.GetString
            Return CStr(m_Inner.GetValue(i))
        End Function

        Public Function GetValue(ByVal i As Integer) As Object Implements IDataRecord.GetValue
            Return m_Inner.GetValue(i)
        End Function

        Public Function GetValues(ByVal values() As Object) As Integer Implements IDataRecord.GetValues
            Return m_Inner.GetValues(values)
        End Function

        Public Function IsDBNull(ByVal i As Integer) As Boolean Implements IDataRecord.IsDBNull
            Return m_Inner.IsDBNull(i)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            m_Inner.Dispose()
        End Sub
    End Class

End Namespace
