' Stand-in for System.Data.OleDb over the Jet (Access) engine, which Mono does not implement.
' Compiled as source into the program; it hands the work to Mono.Data.Sqlite on the SQLite file
' that replaces the Jet database, and translates the few Jet-only SQL forms the program sends.
Imports System.Collections.Generic
Imports System.Data.Common
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Enum OleDbType
        [Integer] = 3
        UnsignedTinyInt = 17
        [Char] = 129
        WChar = 130
        VarChar = 200
        VarWChar = 202
        LongVarWChar = 203
    End Enum

    Public Class OleDbConnection
        Inherits DbConnection

        Private m_strConnectionString As String = ""
        Friend ReadOnly Inner As New SqliteConnection()

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString() As String
            Get
                Return m_strConnectionString
            End Get
            Set(ByVal value As String)
                m_strConnectionString = value
            End Set
        End Property

        ''' <summary>
        ''' The file named by Data Source; Provider, security and every Jet OLEDB key are ignored.
        ''' </summary>
        Public Overrides ReadOnly Property DataSource() As String
            Get
                Dim m As Match = Regex.Match(m_strConnectionString, "(?:^|;)\s*Data Source\s*=\s*([^;]*)", RegexOptions.IgnoreCase)
                Return m.Groups(1).Value.Trim().Replace("\"c, "/"c)
            End Get
        End Property

        Public Overrides ReadOnly Property Database() As String
            Get
                Return DataSource
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion() As String
            Get
                Return Inner.ServerVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State() As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        ''' <summary>
        ''' Like Jet, a missing database file is an error; it is never created empty.
        ''' </summary>
        Public Overrides Sub Open()
            If Not IO.File.Exists(DataSource) Then
                Throw New IO.FileNotFoundException("ファイル '" & DataSource & "' が見つかりません。", DataSource)
            End If
            Inner.ConnectionString = "Data Source=" & DataSource
            Inner.Open()
        End Sub

        Public Overrides Sub Close()
            Inner.Close()
        End Sub

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Throw New NotSupportedException()
        End Sub

        Public Shadows Function BeginTransaction() As OleDbTransaction
            Return New OleDbTransaction(Me, Inner.BeginTransaction())
        End Function

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            Return BeginTransaction()
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand("", Me)
        End Function
    End Class

    Public Class OleDbTransaction
        Inherits DbTransaction

        Private ReadOnly m_Connection As OleDbConnection
        Friend ReadOnly Inner As SqliteTransaction

        Friend Sub New(ByVal connection As OleDbConnection, ByVal inner As SqliteTransaction)
            m_Connection = connection
            Me.Inner = inner
        End Sub

        Public Overrides ReadOnly Property IsolationLevel() As IsolationLevel
            Get
                Return Inner.IsolationLevel
            End Get
        End Property

        Protected Overrides ReadOnly Property DbConnection() As DbConnection
            Get
                Return m_Connection
            End Get
        End Property

        Public Overrides Sub Commit()
            Inner.Commit()
        End Sub

        Public Overrides Sub Rollback()
            Inner.Rollback()
        End Sub
    End Class

    Public Class OleDbParameter
        Inherits DbParameter

        Private m_Type As OleDbType = OleDbType.VarWChar
        Private m_Direction As ParameterDirection = ParameterDirection.Input
        Private m_strName As String = ""
        Private m_strSourceColumn As String = ""
        Private m_SourceVersion As DataRowVersion = DataRowVersion.Current
        Private m_Value As Object

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal dataType As OleDbType)
            m_strName = name
            m_Type = dataType
        End Sub

        Public Sub New(ByVal name As String, ByVal dataType As OleDbType, ByVal size As Integer, ByVal sourceColumn As String)
            Me.New(name, dataType)
            Me.Size = size
            m_strSourceColumn = sourceColumn
        End Sub

        Public Sub New(ByVal parameterName As String, ByVal dbType As OleDbType, ByVal size As Integer, ByVal direction As ParameterDirection, _
                       ByVal precision As Byte, ByVal scale As Byte, ByVal sourceColumn As String, ByVal sourceVersion As DataRowVersion, _
                       ByVal sourceColumnNullMapping As Boolean, ByVal value As Object)
            Me.New(parameterName, dbType, size, sourceColumn)
            m_Direction = direction
            m_SourceVersion = sourceVersion
            Me.SourceColumnNullMapping = sourceColumnNullMapping
            m_Value = value
        End Sub

        Public Property OleDbType() As OleDbType
            Get
                Return m_Type
            End Get
            Set(ByVal value As OleDbType)
                m_Type = value
            End Set
        End Property

        Public Overrides Property DbType() As DbType
            Get
                Select Case m_Type
                    Case OleDbType.Integer
                        Return DbType.Int32
                    Case OleDbType.UnsignedTinyInt
                        Return DbType.Byte
                    Case Else
                        Return DbType.String
                End Select
            End Get
            Set(ByVal value As DbType)
            End Set
        End Property

        Public Overrides Sub ResetDbType()
            m_Type = OleDbType.VarWChar
        End Sub

        Public Overrides Property Direction() As ParameterDirection
            Get
                Return m_Direction
            End Get
            Set(ByVal value As ParameterDirection)
                m_Direction = value
            End Set
        End Property

        Public Overrides Property IsNullable() As Boolean
        Public Overrides Property Size() As Integer
        Public Overrides Property SourceColumnNullMapping() As Boolean

        Public Overrides Property ParameterName() As String
            Get
                Return m_strName
            End Get
            Set(ByVal value As String)
                m_strName = value
            End Set
        End Property

        Public Overrides Property SourceColumn() As String
            Get
                Return m_strSourceColumn
            End Get
            Set(ByVal value As String)
                m_strSourceColumn = value
            End Set
        End Property

        Public Overrides Property SourceVersion() As DataRowVersion
            Get
                Return m_SourceVersion
            End Get
            Set(ByVal value As DataRowVersion)
                m_SourceVersion = value
            End Set
        End Property

        Public Overrides Property Value() As Object
            Get
                Return m_Value
            End Get
            Set(ByVal value As Object)
                m_Value = value
            End Set
        End Property

        ''' <summary>
        ''' The value SQLite is given: text types go as text, so that comparing substr(...) with
        ''' a parameter compares text with text.
        ''' </summary>
        Friend Function BoundValue() As Object
            If m_Value Is Nothing OrElse m_Value Is DBNull.Value Then Return DBNull.Value
            Select Case m_Type
                Case OleDbType.Char, OleDbType.WChar, OleDbType.VarChar, OleDbType.VarWChar, OleDbType.LongVarWChar
                    Return Convert.ToString(m_Value)
                Case Else
                    Return m_Value
            End Select
        End Function
    End Class

    Public Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly m_List As New List(Of OleDbParameter)

        Public Overloads Function Add(ByVal value As OleDbParameter) As OleDbParameter
            m_List.Add(value)
            Return value
        End Function

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Dim type As OleDbType = If(TypeOf value Is String, OleDbType.VarWChar, OleDbType.Integer)
            Return Add(New OleDbParameter(parameterName, type) With {.Value = value})
        End Function

        Default Public Shadows Property Item(ByVal index As Integer) As OleDbParameter
            Get
                Return m_List(index)
            End Get
            Set(ByVal value As OleDbParameter)
                m_List(index) = value
            End Set
        End Property

        Public Overloads Overrides Function Add(ByVal value As Object) As Integer
            m_List.Add(CType(value, OleDbParameter))
            Return m_List.Count - 1
        End Function

        Public Overrides Sub AddRange(ByVal values As Array)
            For Each value As Object In values
                Add(value)
            Next
        End Sub

        Public Overrides Sub Clear()
            m_List.Clear()
        End Sub

        Public Overrides Function Contains(ByVal value As Object) As Boolean
            Return m_List.Contains(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function Contains(ByVal value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(ByVal array As Array, ByVal index As Integer)
            CType(m_List, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides ReadOnly Property Count() As Integer
            Get
                Return m_List.Count
            End Get
        End Property

        Public Overrides Function GetEnumerator() As IEnumerator
            Return m_List.GetEnumerator()
        End Function

        Protected Overrides Function GetParameter(ByVal index As Integer) As DbParameter
            Return m_List(index)
        End Function

        Protected Overrides Function GetParameter(ByVal parameterName As String) As DbParameter
            Return m_List(IndexOf(parameterName))
        End Function

        Public Overrides Function IndexOf(ByVal value As Object) As Integer
            Return m_List.IndexOf(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function IndexOf(ByVal parameterName As String) As Integer
            Return m_List.FindIndex(Function(p) p.ParameterName = parameterName)
        End Function

        Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
            m_List.Insert(index, CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub Remove(ByVal value As Object)
            m_List.Remove(CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub RemoveAt(ByVal index As Integer)
            m_List.RemoveAt(index)
        End Sub

        Public Overrides Sub RemoveAt(ByVal parameterName As String)
            m_List.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
            m_List(index) = CType(value, OleDbParameter)
        End Sub

        Protected Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
            m_List(IndexOf(parameterName)) = CType(value, OleDbParameter)
        End Sub

        Public Overrides ReadOnly Property SyncRoot() As Object
            Get
                Return m_List
            End Get
        End Property
    End Class

    Public Class OleDbCommand
        Inherits DbCommand

        Private m_Connection As OleDbConnection
        Private m_Transaction As OleDbTransaction
        Private ReadOnly m_Parameters As New OleDbParameterCollection
        Private m_strCommandText As String = ""

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            m_strCommandText = cmdText
            m_Connection = connection
        End Sub

        Public Overrides Property CommandText() As String
            Get
                Return m_strCommandText
            End Get
            Set(ByVal value As String)
                m_strCommandText = value
            End Set
        End Property

        Public Overrides Property CommandTimeout() As Integer
        Public Overrides Property CommandType() As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible() As Boolean
        Public Overrides Property UpdatedRowSource() As UpdateRowSource = UpdateRowSource.None

        Public Shadows Property Connection() As OleDbConnection
            Get
                Return m_Connection
            End Get
            Set(ByVal value As OleDbConnection)
                m_Connection = value
            End Set
        End Property

        Protected Overrides Property DbConnection() As DbConnection
            Get
                Return m_Connection
            End Get
            Set(ByVal value As DbConnection)
                m_Connection = CType(value, OleDbConnection)
            End Set
        End Property

        Public Shadows Property Transaction() As OleDbTransaction
            Get
                Return m_Transaction
            End Get
            Set(ByVal value As OleDbTransaction)
                m_Transaction = value
            End Set
        End Property

        Protected Overrides Property DbTransaction() As DbTransaction
            Get
                Return m_Transaction
            End Get
            Set(ByVal value As DbTransaction)
                m_Transaction = CType(value, OleDbTransaction)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters() As OleDbParameterCollection
            Get
                Return m_Parameters
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection() As DbParameterCollection
            Get
                Return m_Parameters
            End Get
        End Property

        Public Overrides Sub Cancel()
        End Sub

        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter()
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Using cmd As SqliteCommand = ToSqlite()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using cmd As SqliteCommand = ToSqlite()
                Return cmd.ExecuteScalar()
            End Using
        End Function

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(ToSqlite().ExecuteReader())
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Return New OleDbDataReader(ToSqlite().ExecuteReader(behavior))
        End Function

        ''' <summary>
        ''' The SQLite command for this Jet command: the text translated, the parameters bound by
        ''' position to "?", or by name in the order of a PARAMETERS clause.
        ''' </summary>
        Private Function ToSqlite() As SqliteCommand
            Dim cmd As SqliteCommand = m_Connection.Inner.CreateCommand()
            If m_Transaction IsNot Nothing Then cmd.Transaction = m_Transaction.Inner
            Dim strSql As String = JetSql.Translate(m_strCommandText)
            Dim names As List(Of String) = JetSql.DeclaredParameters(strSql)
            If names.Count > 0 Then
                strSql = JetSql.BindNames(strSql, names)
                For i As Integer = 0 To names.Count - 1
                    cmd.Parameters.Add(New SqliteParameter(":" & names(i), If(i < m_Parameters.Count, m_Parameters(i).BoundValue(), DBNull.Value)))
                Next
            Else
                For Each p As OleDbParameter In m_Parameters
                    cmd.Parameters.Add(New SqliteParameter() With {.Value = p.BoundValue()})
                Next
            End If
            cmd.CommandText = strSql
            Return cmd
        End Function
    End Class

    ''' <summary>
    ''' Rewrites the Jet-only SQL the program sends into SQLite's dialect.
    ''' </summary>
    Friend Class JetSql
        Private Shared ReadOnly ParametersClause As New Regex("^\s*PARAMETERS\s+([^;]*);", RegexOptions.IgnoreCase)

        Friend Shared Function Translate(ByVal sql As String) As String
            sql = Regex.Replace(sql, "\bDELETE\s+\*\s+FROM\b", "DELETE FROM", RegexOptions.IgnoreCase)
            sql = Regex.Replace(sql, "SELECT\s+@@IDENTITY", "SELECT last_insert_rowid()", RegexOptions.IgnoreCase)
            sql = Regex.Replace(sql, "Format\(\s*Date\(\)\s*,\s*'yyyymmdd'\s*\)", "strftime('%Y%m%d','now','localtime')", RegexOptions.IgnoreCase)
            sql = Regex.Replace(sql, "\bMid\s*\(", "substr(", RegexOptions.IgnoreCase)
            Dim m As Match = Regex.Match(sql, "\bInt\s*\(", RegexOptions.IgnoreCase)
            While m.Success
                ' Int(x) becomes CAST(x AS INTEGER): find the parenthesis that closes it.
                Dim depth As Integer = 0, i As Integer = m.Index + m.Length - 1
                Do
                    If sql(i) = "("c Then depth += 1
                    If sql(i) = ")"c Then depth -= 1
                    i += 1
                Loop While depth > 0
                sql = sql.Substring(0, m.Index) & "CAST(" & sql.Substring(m.Index + m.Length, i - 1 - m.Index - m.Length) & " AS INTEGER)" & sql.Substring(i)
                m = Regex.Match(sql, "\bInt\s*\(", RegexOptions.IgnoreCase)
            End While
            Return sql
        End Function

        ''' <summary>
        ''' The names a leading PARAMETERS clause declares, in declaration order.
        ''' </summary>
        Friend Shared Function DeclaredParameters(ByVal sql As String) As List(Of String)
            Dim names As New List(Of String)
            Dim m As Match = ParametersClause.Match(sql)
            If m.Success Then
                For Each decl As String In m.Groups(1).Value.Split(","c)
                    names.Add(decl.Trim().Split(" "c)(0))
                Next
            End If
            Return names
        End Function

        ''' <summary>
        ''' Drops the PARAMETERS clause and turns each whole-word use of a declared name into a
        ''' named SQLite parameter.
        ''' </summary>
        Friend Shared Function BindNames(ByVal sql As String, ByVal names As List(Of String)) As String
            sql = ParametersClause.Replace(sql, "")
            Return Regex.Replace(sql, "\b(" & String.Join("|", names.ToArray()) & ")\b", ":$1")
        End Function
    End Class

    Public Class OleDbDataReader
        Inherits DbDataReader

        Private ReadOnly m_Inner As SqliteDataReader

        Friend Sub New(ByVal inner As SqliteDataReader)
            m_Inner = inner
        End Sub

        Default Public Overrides ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return m_Inner(name)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return m_Inner(ordinal)
            End Get
        End Property

        Public Overrides ReadOnly Property Depth() As Integer
            Get
                Return m_Inner.Depth
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount() As Integer
            Get
                Return m_Inner.FieldCount
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows() As Boolean
            Get
                Return m_Inner.HasRows
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed() As Boolean
            Get
                Return m_Inner.IsClosed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected() As Integer
            Get
                Return m_Inner.RecordsAffected
            End Get
        End Property

        Public Overrides Sub Close()
            m_Inner.Close()
        End Sub

        Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
            Return m_Inner.GetBoolean(ordinal)
        End Function

        Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
            Return m_Inner.GetByte(ordinal)
        End Function

        Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Byte, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return m_Inner.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
            Return m_Inner.GetChar(ordinal)
        End Function

        Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Char, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return m_Inner.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
            Return m_Inner.GetDataTypeName(ordinal)
        End Function

        Public Overrides Function GetDateTime(ByVal ordinal As Integer) As Date
            Return m_Inner.GetDateTime(ordinal)
        End Function

        Public Overrides Function GetDecimal(ByVal ordinal As Integer) As Decimal
            Return m_Inner.GetDecimal(ordinal)
        End Function

        Public Overrides Function GetDouble(ByVal ordinal As Integer) As Double
            Return m_Inner.GetDouble(ordinal)
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function

        Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
            Return m_Inner.GetFieldType(ordinal)
        End Function

        Public Overrides Function GetFloat(ByVal ordinal As Integer) As Single
            Return m_Inner.GetFloat(ordinal)
        End Function

        Public Overrides Function GetGuid(ByVal ordinal As Integer) As Guid
            Return m_Inner.GetGuid(ordinal)
        End Function

        Public Overrides Function GetInt16(ByVal ordinal As Integer) As Short
            Return m_Inner.GetInt16(ordinal)
        End Function

        Public Overrides Function GetInt32(ByVal ordinal As Integer) As Integer
            Return m_Inner.GetInt32(ordinal)
        End Function

        Public Overrides Function GetInt64(ByVal ordinal As Integer) As Long
            Return m_Inner.GetInt64(ordinal)
        End Function

        Public Overrides Function GetName(ByVal ordinal As Integer) As String
            Return m_Inner.GetName(ordinal)
        End Function

        Public Overrides Function GetOrdinal(ByVal name As String) As Integer
            Return m_Inner.GetOrdinal(name)
        End Function

        Public Overrides Function GetSchemaTable() As DataTable
            Return m_Inner.GetSchemaTable()
        End Function

        Public Overrides Function GetString(ByVal ordinal As Integer) As String
            Return m_Inner.GetString(ordinal)
        End Function

        Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
            Return m_Inner.GetValue(ordinal)
        End Function

        Public Overrides Function GetValues(ByVal values() As Object) As Integer
            Return m_Inner.GetValues(values)
        End Function

        Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return m_Inner.IsDBNull(ordinal)
        End Function

        Public Overrides Function NextResult() As Boolean
            Return m_Inner.NextResult()
        End Function

        Public Overrides Function Read() As Boolean
            Return m_Inner.Read()
        End Function
    End Class

    Public Class OleDbRowUpdatedEventArgs
        Inherits RowUpdatedEventArgs

        Public Sub New(ByVal dataRow As DataRow, ByVal command As IDbCommand, ByVal statementType As StatementType, ByVal tableMapping As DataTableMapping)
            MyBase.New(dataRow, command, statementType, tableMapping)
        End Sub
    End Class

    Public Delegate Sub OleDbRowUpdatedEventHandler(ByVal sender As Object, ByVal e As OleDbRowUpdatedEventArgs)

    Public Class OleDbDataAdapter
        Inherits DbDataAdapter

        Public Event RowUpdated As OleDbRowUpdatedEventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Shadows Property SelectCommand() As OleDbCommand
            Get
                Return CType(MyBase.SelectCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.SelectCommand = value
            End Set
        End Property

        Public Shadows Property InsertCommand() As OleDbCommand
            Get
                Return CType(MyBase.InsertCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.InsertCommand = value
            End Set
        End Property

        Public Shadows Property UpdateCommand() As OleDbCommand
            Get
                Return CType(MyBase.UpdateCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.UpdateCommand = value
            End Set
        End Property

        Public Shadows Property DeleteCommand() As OleDbCommand
            Get
                Return CType(MyBase.DeleteCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.DeleteCommand = value
            End Set
        End Property

        Protected Overrides Function CreateRowUpdatedEvent(ByVal dataRow As DataRow, ByVal command As IDbCommand, ByVal statementType As StatementType, ByVal tableMapping As DataTableMapping) As RowUpdatedEventArgs
            Return New OleDbRowUpdatedEventArgs(dataRow, command, statementType, tableMapping)
        End Function

        Protected Overrides Sub OnRowUpdated(ByVal value As RowUpdatedEventArgs)
            RaiseEvent RowUpdated(Me, CType(value, OleDbRowUpdatedEventArgs))
        End Sub
    End Class

End Namespace
