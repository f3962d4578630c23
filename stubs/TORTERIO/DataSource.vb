' Stand-in for the host program's data source (XMLStructure, InsertUpateManager). It does the real
' work on PostgreSQL through Npgsql: the plug-in's SQL is handed on unchanged but for two textual
' rewrites, [name] to name and CONVERT(type, ...) to convert_type(...); the rest of T-SQL lives in
' stubs/sql/host.sql.
Imports System.Configuration
Imports System.Data.Common
Imports System.Text.RegularExpressions
Imports Npgsql

Namespace TORTERIO.XMLStructure

    Public Class XMLProject
        Public Shared ReadOnly Property ActiveProject As New XMLProject

        ''' <summary>Builds the data source from the connection string of that name in the .config.</summary>
        Public Function GetDataSource(name As String) As TORTERIODataSource
            Return New TORTERIODataSource(ConfigurationManager.ConnectionStrings(name).ConnectionString)
        End Function
    End Class

    Public Class TORTERIODataSource
        Private ReadOnly m_ConnectionString As String

        Public Sub New(connectionString As String)
            m_ConnectionString = connectionString
        End Sub

        Public Function RunQuery(sql As String, ParamArray params As DbParameter()) As DataTable
            Dim dt As New DataTable
            Using cmd = NewCommand(sql, params), conn = cmd.Connection
                Call New NpgsqlDataAdapter(cmd).Fill(dt)
            End Using
            Return dt
        End Function

        Public Function ExcecuteNonQuery(sql As String, ParamArray params As DbParameter()) As Integer
            Using cmd = NewCommand(sql, params), conn = cmd.Connection
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Function GetValue(sql As String) As Object
            Using cmd = NewCommand(sql, Nothing), conn = cmd.Connection
                Return cmd.ExecuteScalar()
            End Using
        End Function

        ''' <summary>Strings go untyped, so PostgreSQL converts them to the column's type; an enum goes as its number.</summary>
        Public Function GetNewParameter(name As String, value As Object) As DbParameter
            If TypeOf value Is [Enum] Then value = Convert.ChangeType(value, [Enum].GetUnderlyingType(value.GetType()))
            Dim p As New NpgsqlParameter(name, If(value, DBNull.Value))
            If TypeOf value Is String OrElse value Is Nothing OrElse IsDBNull(value) Then p.NpgsqlDbType = NpgsqlTypes.NpgsqlDbType.Unknown
            Return p
        End Function

        Private Function NewCommand(sql As String, params As DbParameter()) As NpgsqlCommand
            Dim text = Regex.Replace(sql, "\[(\w+)\]", "$1")
            text = Regex.Replace(text, "\bconvert\s*\(\s*(\w+)\s*,", "convert_$1(", RegexOptions.IgnoreCase)
            Dim conn As New NpgsqlConnection(m_ConnectionString)
            conn.Open()
            Dim cmd As New NpgsqlCommand(text, conn)
            If params IsNot Nothing Then cmd.Parameters.AddRange(params)
            Return cmd
        End Function
    End Class

End Namespace

Namespace TORTERIO.BLL

    ''' <summary>Collects column values and WHERE values, then runs a parameterised INSERT or UPDATE.</summary>
    Public Class InsertUpateManager
        Private ReadOnly m_ds As XMLStructure.TORTERIODataSource
        Private ReadOnly m_Table As String
        Private ReadOnly m_Data As New List(Of KeyValuePair(Of String, Object))
        Private ReadOnly m_Where As New List(Of KeyValuePair(Of String, Object))

        Public Sub New(ds As XMLStructure.TORTERIODataSource, table As String)
            m_ds = ds
            m_Table = table
        End Sub

        Public Sub AddDataParameter(column As String, value As Object)
            m_Data.Add(New KeyValuePair(Of String, Object)(column, value))
        End Sub

        Public Sub AddWhereParameter(column As String, value As Object)
            m_Where.Add(New KeyValuePair(Of String, Object)(column, value))
        End Sub

        Public Sub PerformInsert()
            Dim names = m_Data.Select(Function(kv) kv.Key)
            Dim values = m_Data.Select(Function(kv, i) "@d" & i)
            m_ds.ExcecuteNonQuery("insert into " & m_Table & " (" & String.Join(",", names) & ") values (" & String.Join(",", values) & ")", Parameters().ToArray())
        End Sub

        Public Sub PerformUpdate()
            Dim sets = m_Data.Select(Function(kv, i) kv.Key & "=@d" & i)
            Dim wheres = m_Where.Select(Function(kv, i) kv.Key & "=@w" & i)
            m_ds.ExcecuteNonQuery("update " & m_Table & " set " & String.Join(",", sets) & " where " & String.Join(" and ", wheres), Parameters().ToArray())
        End Sub

        Private Function Parameters() As IEnumerable(Of DbParameter)
            Return m_Data.Select(Function(kv, i) m_ds.GetNewParameter("@d" & i, kv.Value)).Concat(
                   m_Where.Select(Function(kv, i) m_ds.GetNewParameter("@w" & i, kv.Value)))
        End Function
    End Class

End Namespace
