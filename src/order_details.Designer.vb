Imports System.ComponentModel
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

'''<summary>
'''No Metadata Documentation available.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="northwndModel", Name:="Order_Details"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class Order_Details
    Inherits EntityObject
    
    Public Overloads Shared Function CreateOrder_Details(ByVal discount As Single, ByVal orderID As Integer, ByVal productID As Integer, ByVal quantity As Short, ByVal unitPrice As Decimal) As Order_Details
        Dim newOrderDetails As Order_Details = New Order_Details()
        newOrderDetails.Discount = discount
        newOrderDetails.OrderID = orderID
        newOrderDetails.ProductID = productID
        newOrderDetails.Quantity = quantity
        newOrderDetails.UnitPrice = unitPrice
        Return newOrderDetails
    End Function
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property Discount() As Single
        Get
            Return Me._Discount
        End Get
        Set
            Me.ReportPropertyChanging("Discount")
            Me._Discount = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Discount")
        End Set
    End Property
    Private _Discount As Single
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property OrderID() As Integer
        Get
            Return Me._OrderID
        End Get
        Set
            Me.ReportPropertyChanging("OrderID")
            Me._OrderID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("OrderID")
        End Set
    End Property
    Private _OrderID As Integer
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property ProductID() As Integer
        Get
            Return Me._ProductID
        End Get
        Set
            Me.ReportPropertyChanging("ProductID")
            Me._ProductID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ProductID")
        End Set
    End Property
    Private _ProductID As Integer
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property Quantity() As Short
        Get
            Return Me._Quantity
        End Get
        Set
            Me.ReportPropertyChanging("Quantity")
            Me._Quantity = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Quantity")
        End Set
    End Property
    Private _Quantity As Short
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property UnitPrice() As Decimal
        Get
            Return Me._UnitPrice
        End Get
        Set
            Me.ReportPropertyChanging("UnitPrice")
            Me._UnitPrice = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("UnitPrice")
        End Set
    End Property
    Private _UnitPrice As Decimal
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("northwndModel", "FK_Order_Details_Orders", "Orders")>  _
    Public Property Orders() As Orders
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Orders)("northwndModel.FK_Order_Details_Orders", "Orders").Value
        End Get
        Set
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Orders)("northwndModel.FK_Order_Details_Orders", "Orders").Value = value
        End Set
    End Property
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property OrdersReference() As EntityReference(Of Orders)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Orders)("northwndModel.FK_Order_Details_Orders", "Orders")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Orders)("northwndModel.FK_Order_Details_Orders", "Orders", value)
            End If
        End Set
    End Property
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("northwndModel", "FK_Order_Details_Products", "Products")>  _
    Public Property Products() As Products
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Products)("northwndModel.FK_Order_Details_Products", "Products").Value
        End Get
        Set
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Products)("northwndModel.FK_Order_Details_Products", "Products").Value = value
        End Set
    End Property
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property ProductsReference() As EntityReference(Of Products)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Products)("northwndModel.FK_Order_Details_Products", "Products")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Products)("northwndModel.FK_Order_Details_Products", "Products", value)
            End If
        End Set
    End Property
    
End Class
