' Stand-in for System.Data.OleDb, which Mono does not implement: only the members that
' Edit_Profile.aspx.vb calls, handing on to Mono.Data.Sqlite. Compiled into the site, these
' classes win over the framework's of the same names.
Imports System.Data.Common

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Friend ReadOnly Connection As DbConnection = DbProviderFactories.GetFactory("Mono.Data.Sqlite").CreateConnection()

        Public Sub New(connectionString As String)
            Connection.ConnectionString = connectionString
        End Sub

        Public Sub Open()
            Connection.Open()
        End Sub

        Public Sub Close()
            Connection.Close()
        End Sub

        Public Sub Dispose()
            Connection.Dispose()
        End Sub
    End Class

    Public Class OleDbCommand
        Private ReadOnly Command As DbCommand
        Public ReadOnly Parameters As OleDbParameterCollection

        Public Sub New(commandText As String, connection As OleDbConnection)
            Command = connection.Connection.CreateCommand()
            Command.CommandText = commandText
            Parameters = New OleDbParameterCollection(Command)
        End Sub

        ''' <summary>
        ''' Write-only here, unlike the framework's OleDbCommand.CommandType, which can also be
        ''' read.
        ''' </summary>
        Public WriteOnly Property CommandType As CommandType
            Set(value As CommandType)
                Command.CommandType = value
            End Set
        End Property

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(Command.ExecuteReader())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Command.ExecuteNonQuery()
        End Function

        Public Sub Dispose()
            Command.Dispose()
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Private ReadOnly Command As DbCommand

        Friend Sub New(command As DbCommand)
            Me.Command = command
        End Sub

        ''' <summary>
        ''' Returns nothing, unlike the framework's AddWithValue, which returns the new
        ''' OleDbParameter; the name goes on to the Sqlite parameter, whereas OleDb binds parameters
        ''' by the order they are added.
        ''' </summary>
        Public Sub AddWithValue(parameterName As String, value As Object)
            Dim parameter As DbParameter = Command.CreateParameter()
            parameter.ParameterName = parameterName
            parameter.Value = value
            Command.Parameters.Add(parameter)
        End Sub
    End Class

    Public Class OleDbDataReader
        Private ReadOnly Reader As DbDataReader

        Friend Sub New(reader As DbDataReader)
            Me.Reader = reader
        End Sub

        Public ReadOnly Property HasRows As Boolean
            Get
                Return Reader.HasRows
            End Get
        End Property

        Public Function Read() As Boolean
            Return Reader.Read()
        End Function

        Default Public ReadOnly Property Item(name As String) As Object
            Get
                Return Reader(name)
            End Get
        End Property

        Public Sub Close()
            Reader.Close()
        End Sub
    End Class

End Namespace
