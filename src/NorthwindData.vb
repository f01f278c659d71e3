Imports System.ServiceModel
Imports System.ServiceModel.Activation

<ServiceContract([Namespace]:="jQueryExtensions")> _
<AspNetCompatibilityRequirements(RequirementsMode:=AspNetCompatibilityRequirementsMode.Allowed)> _
Public Class NorthwindData

    <ServiceModel.OperationContract()> _
    Public Function GetOrdersForCustomer(CustId As String) As List(Of dtoOrder)
        Dim db As New northwndEntities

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
    End Function

    <ServiceModel.OperationContract()> _
    Public Function DeleteOrder(ordIdIn As String) As Integer
        Dim ordKey As Integer = CType(ordIdIn, Integer)
        Dim db As New northwndEntities
        Dim ord = (From o In db.Orders Where o.OrderID = ordKey Select o).FirstOrDefault
        If ord Is Nothing Then
            Return 0
        Else
            db.DeleteObject(ord)
            db.SaveChanges()
            Return ordKey
        End If
    End Function

    <ServiceModel.OperationContract()> _
    Public Function UpdateOrders(ords As dtoOrder()) As Boolean
        Dim db As New northwndEntities
        For Each ord In ords
            Dim updOrd = (From o In db.Orders Where o.OrderID = ord.OrderId Select o).First
            updOrd.RequiredDate = CDate(ord.RequiredDate)
        Next
        db.SaveChanges()

        Return True
    End Function

End Class
