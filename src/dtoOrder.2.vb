Public Class dtoOrder
    Public Property OrderId As Integer
    Public Property CustomerId As String
    Public Property CompanyName As String
    Public Property RequiredDate As String
End Class
