Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

'''<summary>
'''No Metadata Documentation available.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="northwndModel", Name:="Products"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class Products
    Inherits EntityObject
    
    Public Overloads Shared Function CreateProducts(ByVal discontinued As Boolean, ByVal productID As Integer, ByVal productName As String) As Products
        Dim newProducts As Products = New Products()
        newProducts.Discontinued = discontinued
        newProducts.ProductID = productID
        newProducts.ProductName = productName
        Return newProducts
    End Function
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property CategoryID() As System.Nullable(Of Integer)
        Get
            Return Me._CategoryID
        End Get
        Set
            Me.ReportPropertyChanging("CategoryID")
            Me._CategoryID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("CategoryID")
        End Set
    End Property
    Private _CategoryID As System.Nullable(Of Integer)
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property Discontinued() As Boolean
        Get
            Return Me._Discontinued
        End Get
        Set
            Me.ReportPropertyChanging("Discontinued")
            Me._Discontinued = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Discontinued")
        End Set
    End Property
    Private _Discontinued As Boolean
    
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
    Public Property ProductName() As String
        Get
            Return Me._ProductName
        End Get
        Set
            Me.ReportPropertyChanging("ProductName")
            Me._ProductName = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("ProductName")
        End Set
    End Property
    Private _ProductName As String
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property QuantityPerUnit() As String
        Get
            Return Me._QuantityPerUnit
        End Get
        Set
            Me.ReportPropertyChanging("QuantityPerUnit")
            Me._QuantityPerUnit = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("QuantityPerUnit")
        End Set
    End Property
    Private _QuantityPerUnit As String
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property ReorderLevel() As System.Nullable(Of Short)
        Get
            Return Me._ReorderLevel
        End Get
        Set
            Me.ReportPropertyChanging("ReorderLevel")
            Me._ReorderLevel = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ReorderLevel")
        End Set
    End Property
    Private _ReorderLevel As System.Nullable(Of Short)
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property SupplierID() As System.Nullable(Of Integer)
        Get
            Return Me._SupplierID
        End Get
        Set
            Me.ReportPropertyChanging("SupplierID")
            Me._SupplierID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("SupplierID")
        End Set
    End Property
    Private _SupplierID As System.Nullable(Of Integer)
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property UnitPrice() As System.Nullable(Of Decimal)
        Get
            Return Me._UnitPrice
        End Get
        Set
            Me.ReportPropertyChanging("UnitPrice")
            Me._UnitPrice = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("UnitPrice")
        End Set
    End Property
    Private _UnitPrice As System.Nullable(Of Decimal)
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property UnitsInStock() As System.Nullable(Of Short)
        Get
            Return Me._UnitsInStock
        End Get
        Set
            Me.ReportPropertyChanging("UnitsInStock")
            Me._UnitsInStock = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("UnitsInStock")
        End Set
    End Property
    Private _UnitsInStock As System.Nullable(Of Short)
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property UnitsOnOrder() As System.Nullable(Of Short)
        Get
            Return Me._UnitsOnOrder
        End Get
        Set
            Me.ReportPropertyChanging("UnitsOnOrder")
            Me._UnitsOnOrder = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("UnitsOnOrder")
        End Set
    End Property
    Private _UnitsOnOrder As System.Nullable(Of Short)
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmRelationshipNavigationPropertyAttribute("northwndModel", "FK_Order_Details_Products", "Order_Details"),  _
     DataMemberAttribute(),  _
     SoapIgnoreAttribute(),  _
     XmlIgnoreAttribute()>  _
    Public Property Order_Details() As EntityCollection(Of Order_Details)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Order_Details)("northwndModel.FK_Order_Details_Products", "Order_Details")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Order_Details)("northwndModel.FK_Order_Details_Products", "Order_Details", value)
            End If
        End Set
    End Property
    
End Class
