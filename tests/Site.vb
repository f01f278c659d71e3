Imports System.Net
Imports System.Web.Script.Serialization

''' <summary>
''' The running program, at NORTHWIND_URL (test.sh starts it there), as the page calls it.
''' </summary>
Public Module Site

    Public ReadOnly Url As String = If(Environment.GetEnvironmentVariable("NORTHWIND_URL"), "http://127.0.0.1:8080/")

    Public Function GetPage(ByVal path As String) As String
        Using client As New WebClient()
            Return client.DownloadString(Url & path)
        End Using
    End Function

    ''' <summary>Posts a JSON body to a NorthwindData operation and returns the reply's "d".</summary>
    Public Function CallService(ByVal operation As String, ByVal body As String) As Object
        Using client As New WebClient()
            client.Headers(HttpRequestHeader.ContentType) = "application/json; charset=utf-8"
            Dim reply = client.UploadString(Url & "NorthwindData.svc/" & operation, body)
            Return New JavaScriptSerializer().DeserializeObject(reply)("d")
        End Using
    End Function

    ''' <summary>Each order of a customer as "OrderId CompanyName RequiredDate", by OrderId.</summary>
    Public Function OrdersOf(ByVal customerId As String) As String()
        Dim orders As Object() = CallService("GetOrdersForCustomer", "{""CustId"":""" & customerId & """}")
        Return orders.Select(Function(o) $"{o("OrderId")} {o("CompanyName")} {o("RequiredDate")}").OrderBy(Function(s) s).ToArray()
    End Function

End Module
