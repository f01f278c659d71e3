' Stand-in for the EntityDataSource of .NET's System.Web.Entity.dll, which Mono does not ship: only
' the members that DisplayOrders.aspx sets. Its select runs an Entity SQL query over the named entity
' set of the named container through EF4's EntityClient, with the markup's connection string, in the
' markup's OrderBy order; each row is a data record whose fields are the entity's properties.
Imports System.Data
Imports System.Data.EntityClient
Imports System.Web.UI

Namespace System.Web.UI.WebControls

    Public Class EntityDataSource
        Inherits DataSourceControl

        Public Property ConnectionString As String
        Public Property DefaultContainerName As String
        Public Property EntitySetName As String
        Public Property OrderBy As String

        Protected Overrides Function GetView(ByVal viewName As String) As DataSourceView
            Return New EntitySetView(Me, viewName)
        End Function

        Private Class EntitySetView
            Inherits DataSourceView

            Private ReadOnly _owner As EntityDataSource

            Public Sub New(ByVal owner As EntityDataSource, ByVal viewName As String)
                MyBase.New(owner, viewName)
                _owner = owner
            End Sub

            Protected Overrides Function ExecuteSelect(ByVal arguments As DataSourceSelectArguments) As Collections.IEnumerable
                Dim query = "SELECT VALUE it FROM [" & _owner.DefaultContainerName & "].[" & _owner.EntitySetName & "] AS it"
                If Not String.IsNullOrEmpty(_owner.OrderBy) Then
                    query &= " ORDER BY " & _owner.OrderBy
                End If
                Dim rows As New Collections.ArrayList()
                Using connection As New EntityConnection(_owner.ConnectionString)
                    connection.Open()
                    Using reader = New EntityCommand(query, connection).ExecuteReader(CommandBehavior.SequentialAccess)
                        For Each row In reader
                            rows.Add(row)
                        Next
                    End Using
                End Using
                Return rows
            End Function
        End Class

    End Class

End Namespace
