Imports System.ServiceModel
Imports System.ServiceModel.Activation

''' <summary>
''' Exposed as a WCF service contract; the compatibility attribute lets it run whether or not
''' ASP.NET compatibility mode is enabled.
''' </summary>
<ServiceContract([Namespace]:="jQueryExtensions")> _
<AspNetCompatibilityRequirements(RequirementsMode:=AspNetCompatibilityRequirementsMode.Allowed)> _
Public Class NorthwindData

    <ServiceModel.OperationContract()> _
    Public Function GetOrdersForCustomer(CustId As String) As List(Of dtoOrder)
        ' Each call opens its own context, so the lazy query must be enumerated inside this Using
        ' before the context is disposed.
        Using db As New northwndEntities

            ' Include loads each order's customer in the same query, so the loop can read
            ' itm.Customers.
            Dim q1 = From o In db.Orders.Include("Customers") _
                Where o.Customers.CustomerID = CustId _
                Select o

            Dim dtoList As New List(Of dtoOrder)
            For Each itm In q1
                Dim ord As New dtoOrder With { _
                    .CustomerId = itm.Customers.CustomerID, _
                    .CompanyName = itm.Customers.CompanyName, _
                    .RequiredDate = Format(itm.RequiredDate, "MM/dd/yyyy"), _
                    .OrderId = itm.OrderID}
                dtoList.Add(ord)
            Next

            Return dtoList
        End Using
    End Function

    <ServiceModel.OperationContract()> _
    Public Function DeleteOrder(ordIdIn As String) As Integer
        ' A non-numeric id makes this conversion throw before the database is touched.
        Dim ordKey As Integer = CType(ordIdIn, Integer)
        Using db As New northwndEntities
            Dim ord = (From o In db.Orders Where o.OrderID = ordKey Select o).FirstOrDefault
            ' A return of 0 means no order matched; otherwise the caller gets back the key that
            ' was deleted.
            If ord Is Nothing Then
                Return 0
            Else
                db.DeleteObject(ord)
                db.SaveChanges()
                Return ordKey
            End If
        End Using
    End Function

    <ServiceModel.OperationContract()> _
    Public Function UpdateOrders(ords As dtoOrder()) As Boolean
        Using db As New northwndEntities
            Dim allFound As Boolean = True
            For Each ord In ords
                Dim updOrd = (From o In db.Orders Where o.OrderID = ord.OrderId Select o).FirstOrDefault
                If updOrd Is Nothing Then
                    ' Missing orders only clear the flag; the orders that were found are still
                    ' updated.
                    allFound = False
                Else
                    updOrd.RequiredDate = CDate(ord.RequiredDate)
                End If
            Next
            ' A single SaveChanges writes every update in the batch together.
            db.SaveChanges()

            Return allFound
        End Using
    End Function

End Class
