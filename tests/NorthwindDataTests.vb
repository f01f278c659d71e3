Imports Xunit

''' <summary>
''' The NorthwindData service over HTTP. Each test works on its own seeded customer, since they share
''' one in-memory database.
''' </summary>
Public Class NorthwindDataTests

    <Fact()>
    Public Sub GetOrdersForCustomer_AnswersTheCustomersOrders()
        Assert.Equal({"101 Bluebell Bakery 08/01/1996", "102 Bluebell Bakery 03/15/1997", "103 Bluebell Bakery 05/20/1998"}, OrdersOf("BLUEB"))
    End Sub

    <Fact()>
    Public Sub GetOrdersForCustomer_OfACustomerWithNoOrders_IsEmpty()
        Assert.Empty(OrdersOf("EMBER"))
    End Sub

    <Fact()>
    Public Sub DeleteOrder_AnswersItsId_AndTheOrderIsGone()
        ' Order 104 has Order_Details rows: they go with it.
        Assert.Equal(104, CallService("DeleteOrder", "{""ordIdIn"":""104""}"))
        Assert.Equal({"105 Cedar Hardware 06/30/1997"}, OrdersOf("CEDAR"))
    End Sub

    <Fact()>
    Public Sub DeleteOrder_OfAnUnknownId_AnswersZero()
        Assert.Equal(0, CallService("DeleteOrder", "{""ordIdIn"":""999""}"))
    End Sub

    <Fact()>
    Public Sub UpdateOrders_SavesTheNewRequiredDate()
        Dim ords = "{""ords"":[{""OrderId"":106,""CustomerId"":""DUNES"",""CompanyName"":""Dunes Surf Shop"",""RequiredDate"":""12/31/1998""}]}"
        Assert.Equal(True, CallService("UpdateOrders", ords))
        Assert.Equal({"106 Dunes Surf Shop 12/31/1998", "107 Dunes Surf Shop 09/09/1997"}, OrdersOf("DUNES"))
    End Sub

End Class
