' Stand-in for SQL Server Compact (System.Data.SqlServerCe): only the members that Form1 calls.
' The local database file is a DataSet written as XML; Pull fetches rows over HTTP from the
' server agent stand-in in stubs/SqlCeServer.
Namespace System.Data.SqlServerCe
    Public Class SqlCeError
        Public ReadOnly Property Message As String

        Friend Sub New(ByVal message As String)
            Me.Message = message
        End Sub
    End Class

    Public Class SqlCeException
        Inherits Exception
        ''' <summary>
        ''' Errors is a plain array holding one error with the exception's message, where the
        ''' library gives a SqlCeErrorCollection.
        ''' </summary>
        Public ReadOnly Property Errors As SqlCeError()

        Friend Sub New(ByVal message As String)
            MyBase.New(message)
            Errors = {New SqlCeError(message)}
        End Sub
    End Class

    Friend Module LocalFile
        ' Windows CE has no current directory: a path from the device root ("\X.sdf") is taken
        ' from the working directory.
        Function PathOf(ByVal connectionString As String) As String
            Dim builder As New Common.DbConnectionStringBuilder With {.ConnectionString = connectionString}
            Return CStr(builder("Data Source")).TrimStart("\"c)
        End Function

        Function Read(ByVal connectionString As String) As DataSet
            Dim data As New DataSet
            Try
                data.ReadXml(PathOf(connectionString), XmlReadMode.ReadSchema)
            Catch ex As IO.IOException
                Throw New SqlCeException(ex.Message)
            End Try
            Return data
        End Function

        Sub Write(ByVal data As DataSet, ByVal connectionString As String)
            data.WriteXml(PathOf(connectionString), XmlWriteMode.WriteSchema)
        End Sub
    End Module

    Public Class SqlCeEngine
        Private ReadOnly ConnectionString As String

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Sub CreateDatabase()
            If IO.File.Exists(PathOf(ConnectionString)) Then Throw New SqlCeException("The database file already exists: " & PathOf(ConnectionString))
            Write(New DataSet, ConnectionString)
        End Sub
    End Class

    Public Class SqlCeRemoteDataAccess
        Implements IDisposable
        Public Property InternetUrl As String
        Public Property LocalConnectionString As String

        Public Sub Pull(ByVal localTableName As String, ByVal sqlSelect As String, ByVal oleDbConnectionString As String)
            Dim data As DataSet = Read(LocalConnectionString)
            If data.Tables.Contains(localTableName) Then Throw New SqlCeException("The table already exists: " & localTableName)
            Dim answer As New DataSet
            Try
                Using client As New Net.WebClient With {.Encoding = Text.Encoding.UTF8}
                    answer.ReadXml(New IO.StringReader(client.UploadString(InternetUrl, oleDbConnectionString & vbLf & sqlSelect)), XmlReadMode.ReadSchema)
                End Using
            Catch ex As Net.WebException When ex.Response IsNot Nothing
                Throw New SqlCeException(New IO.StreamReader(ex.Response.GetResponseStream).ReadToEnd)
            Catch ex As Net.WebException
                Throw New SqlCeException(ex.Message)
            End Try
            Dim table As DataTable = answer.Tables(0).Copy
            table.TableName = localTableName
            data.Tables.Add(table)
            Write(data, LocalConnectionString)
        End Sub

        ''' <summary>
        ''' Empty here, where the library's Dispose releases the object's native resources.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class SqlCeConnection
        Friend ReadOnly ConnectionString As String

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Function CreateCommand() As SqlCeCommand
            Return New SqlCeCommand With {.Connection = Me}
        End Function
    End Class

    Public Class SqlCeCommand
        Public Property CommandText As String
        Public Property Connection As SqlCeConnection
    End Class

    Public Class SqlCeDataAdapter
        Public Property SelectCommand As SqlCeCommand

        ''' <summary>
        ''' A Sub here, where the library's Fill returns the number of rows added.
        ''' </summary>
        Public Sub Fill(ByVal table As DataTable)
            Dim data As DataSet = Read(SelectCommand.Connection.ConnectionString)
            Try
                table.Load(SelectQuery.Run(data, SelectCommand.CommandText).CreateDataReader)
            Catch ex As ArgumentException
                Throw New SqlCeException(ex.Message)
            End Try
        End Sub
    End Class
End Namespace
