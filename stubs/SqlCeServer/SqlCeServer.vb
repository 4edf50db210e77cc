' Stand-in for the SQL Server Compact server agent (sqlcesa30.dll under IIS) in front of SQL Server:
' a loopback HTTP program that answers Pull at /sqlmobile/sqlcesa30.dll by running its select
' against the catalog (Initial Catalog) read from DATAFOLDER/CATALOG.xml.
' Usage: SqlCeServer.exe ADDRESS:PORT DATAFOLDER
Public Module SqlCeServer
    Sub Main(ByVal args As String())
        Start(args(0), args(1))
        Console.WriteLine("Listening on http://" & args(0) & "/sqlmobile/sqlcesa30.dll")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    Public Sub Start(ByVal address As String, ByVal dataFolder As String)
        Dim listener As New Net.HttpListener
        listener.Prefixes.Add("http://" & address & "/sqlmobile/")
        listener.Start()
        Dim serving As New Threading.Thread(Sub()
                                                Do
                                                    Answer(listener.GetContext, dataFolder)
                                                Loop
                                            End Sub)
        serving.IsBackground = True
        serving.Start()
    End Sub

    ' The request body is the OLE DB connection string, a line feed, then the select. The answer
    ' is the selected table as DataSet XML, or status 500 with the error's message.
    Private Sub Answer(ByVal context As Net.HttpListenerContext, ByVal dataFolder As String)
        Dim reply As New IO.StringWriter
        Try
            Dim request As String() = New IO.StreamReader(context.Request.InputStream).ReadToEnd.Split({vbLf}, 2, StringSplitOptions.None)
            Dim catalog As String = New Data.Common.DbConnectionStringBuilder With {.ConnectionString = request(0)}.Item("Initial Catalog")
            If Not IO.File.Exists(IO.Path.Combine(dataFolder, catalog & ".xml")) Then Throw New ArgumentException("Unknown catalog: " & catalog)
            Dim data As New DataSet
            data.ReadXml(IO.Path.Combine(dataFolder, catalog & ".xml"))
            Dim answer As New DataSet
            answer.Tables.Add(SelectQuery.Run(data, request(1)))
            answer.WriteXml(reply, XmlWriteMode.WriteSchema)
        Catch ex As Exception
            context.Response.StatusCode = 500
            reply = New IO.StringWriter
            reply.Write(ex.Message)
        End Try
        Dim bytes As Byte() = Text.Encoding.UTF8.GetBytes(reply.ToString)
        context.Response.OutputStream.Write(bytes, 0, bytes.Length)
        context.Response.Close()
    End Sub
End Module
