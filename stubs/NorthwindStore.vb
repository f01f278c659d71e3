' Stand-in for the SQL Server database, and a bridge for a gap of Mono.
' The database is Effort's in-memory store (see the connection string in Web.config), created here
' once per process from the CSV seed in App_Data. Mono's System.Data.Entity.dll lacks the schema
' resources (System.Data.Resources.*.xsd) that EF needs to read the model: they are served from the
' EntityFramework package's assembly, which holds the same resources under the same names.
Public Module NorthwindStore

    Public Sub Start()
        AddHandler AppDomain.CurrentDomain.ResourceResolve, AddressOf ResolveSchemaResource
        Using db As New northwndEntities
            If Not db.DatabaseExists() Then
                db.CreateDatabase()
            End If
        End Using
    End Sub

    Private Function ResolveSchemaResource(ByVal sender As Object, ByVal args As ResolveEventArgs) As Reflection.Assembly
        If args.Name.StartsWith("System.Data.Resources.") Then
            Return Reflection.Assembly.Load("EntityFramework, Version=6.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089")
        End If
        Return Nothing
    End Function

End Module
