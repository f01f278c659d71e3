' Defines a plain order record holding an id, a customer id, a company name and a required date,
' each stored in a private field behind a get/set property with no validation. RequiredDate is
' kept as text, so any date parsing or formatting is left to the code that fills or reads it.
Imports System.Runtime.Serialization
''' <summary>
''' Registers dtoOrder as a known type for data-contract serialization.
''' </summary>
<KnownType(GetType(dtoOrder))> _
Public Class dtoOrder

    Private _OrderId As Integer
    Public Property OrderId() As Integer
        Get
            Return _OrderId
        End Get
        Set(ByVal value As Integer)
            _OrderId = value
        End Set
    End Property

    Private _CustomerId As String
    Public Property CustomerId() As String
        Get
            Return _CustomerId
        End Get
        Set(ByVal value As String)
            _CustomerId = value
        End Set
    End Property

    Private _CompanyName As String
    Public Property CompanyName() As String
        Get
            Return _CompanyName
        End Get
        Set(ByVal value As String)
            _CompanyName = value
        End Set
    End Property

    Private _RequiredDate As String
    Public Property RequiredDate() As String
        Get
            Return _RequiredDate
        End Get
        Set(ByVal value As String)
            _RequiredDate = value
        End Set
    End Property
End Class
