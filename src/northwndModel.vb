Imports System
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Data.EntityClient
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System.Runtime.Serialization

<Assembly: EdmSchemaAttribute()>
<Assembly: EdmRelationshipAttribute("northwndModel", "FK_Orders_Customers", "Customers", System.Data.Metadata.Edm.RelationshipMultiplicity.ZeroOrOne, GetType(Customers), "Orders", System.Data.Metadata.Edm.RelationshipMultiplicity.Many, GetType(Orders))>
<Assembly: EdmRelationshipAttribute("northwndModel", "FK_Order_Details_Orders", "Orders", System.Data.Metadata.Edm.RelationshipMultiplicity.One, GetType(Orders), "Order_Details", System.Data.Metadata.Edm.RelationshipMultiplicity.Many, GetType(Order_Details), True)>
<Assembly: EdmRelationshipAttribute("northwndModel", "FK_Order_Details_Products", "Products", System.Data.Metadata.Edm.RelationshipMultiplicity.One, GetType(Products), "Order_Details", System.Data.Metadata.Edm.RelationshipMultiplicity.Many, GetType(Order_Details), True)>

''' <summary>
''' Every constructor passes the container name "northwndEntities". It must match the entity
''' container in the model metadata, or the entity set names used below will not resolve.
''' </summary>
Public Class northwndEntities
    Inherits ObjectContext

#Region "Constructors"

    ''' <summary>
    ''' Initializes a new northwndEntities object using the connection string found in the 'northwndEntities' section of the application configuration file.
    ''' </summary>
    Public Sub New()
        ' The "name=" form looks up the connection string under that name in the application
        ' configuration file. That entry must exist.
        MyBase.New("name=northwndEntities", "northwndEntities")
    End Sub

    ''' <summary>
    ''' Initialize a new northwndEntities object.
    ''' </summary>
    Public Sub New(ByVal connectionString As String)
        ' This must be an entity connection string, with metadata, provider and provider
        ' connection string parts, not a plain database connection string.
        MyBase.New(connectionString, "northwndEntities")
    End Sub

    ''' <summary>
    ''' Initialize a new northwndEntities object.
    ''' </summary>
    Public Sub New(ByVal connection As EntityConnection)
        ' The caller supplies the connection; the container name stays fixed.
        MyBase.New(connection, "northwndEntities")
    End Sub

#End Region

#Region "ObjectSet Properties"

    <Global.System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
    Public ReadOnly Property Customers() As ObjectQuery(Of Customers)
        Get
            ' The query is built once per context and cached, so later calls return the same
            ' ObjectQuery. Building it does not reach the database; it runs only when it is
            ' enumerated.
            If _Customers Is Nothing Then
                ' "[Customers]" is an Entity SQL entity set name and must match the set name in
                ' the model.
                _Customers = MyBase.CreateQuery(Of Customers)("[Customers]")
            End If
            Return _Customers
        End Get
    End Property
    Private _Customers As ObjectQuery(Of Customers)

    <Global.System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
    Public ReadOnly Property Order_Details() As ObjectQuery(Of Order_Details)
        Get
            ' Same lazy, per-context caching as Customers.
            If _Order_Details Is Nothing Then
                _Order_Details = MyBase.CreateQuery(Of Order_Details)("[Order_Details]")
            End If
            Return _Order_Details
        End Get
    End Property
    Private _Order_Details As ObjectQuery(Of Order_Details)

    <Global.System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
    Public ReadOnly Property Orders() As ObjectQuery(Of Orders)
        Get
            ' Same lazy, per-context caching as Customers.
            If _Orders Is Nothing Then
                _Orders = MyBase.CreateQuery(Of Orders)("[Orders]")
            End If
            Return _Orders
        End Get
    End Property
    Private _Orders As ObjectQuery(Of Orders)

    <Global.System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
    Public ReadOnly Property Products() As ObjectQuery(Of Products)
        Get
            ' Same lazy, per-context caching as Customers.
            If _Products Is Nothing Then
                _Products = MyBase.CreateQuery(Of Products)("[Products]")
            End If
            Return _Products
        End Get
    End Property
    Private _Products As ObjectQuery(Of Products)

#End Region
#Region "AddTo Methods"
    
    ''' <summary>
    ''' Deprecated Method for adding a new object to the Customers EntitySet. Consider using the .Add method of the associated ObjectSet(Of EntityType) property instead.
    ''' </summary>
    Public Sub AddToCustomers(ByVal customers As Customers)
        ' The set name string must match the model exactly. AddObject only marks the object as
        ' Added; nothing is written until SaveChanges.
        MyBase.AddObject("Customers", customers)
    End Sub
    
    ''' <summary>
    ''' Deprecated Method for adding a new object to the Order_Details EntitySet. Consider using the .Add method of the associated ObjectSet(Of EntityType) property instead.
    ''' </summary>
    Public Sub AddToOrder_Details(ByVal order_Details As Order_Details)
        MyBase.AddObject("Order_Details", order_Details)
    End Sub
    
    ''' <summary>
    ''' Deprecated Method for adding a new object to the Orders EntitySet. Consider using the .Add method of the associated ObjectSet(Of EntityType) property instead.
    ''' </summary>
    Public Sub AddToOrders(ByVal orders As Orders)
        MyBase.AddObject("Orders", orders)
    End Sub
    
    ''' <summary>
    ''' Deprecated Method for adding a new object to the Products EntitySet. Consider using the .Add method of the associated ObjectSet(Of EntityType) property instead.
    ''' </summary>
    Public Sub AddToProducts(ByVal products As Products)
        MyBase.AddObject("Products", products)
    End Sub

#End Region

End Class
#Region "Entities"

''' <summary>
''' No Metadata Documentation available.
''' </summary>
<Global.System.Runtime.Serialization.DataContractAttribute(IsReference:=True)> _
<Global.System.Serializable()> _
<EdmEntityTypeAttribute(NamespaceName:="northwndModel", Name:="Customers")> _
Public Class Customers
    Inherits EntityObject
#Region "Factory Method"
    
    ''' <summary>
    ''' Create a new Customers object.
    ''' </summary>
    ''' <param name="companyName">Initial value of the CompanyName property.</param>
    ''' <param name="customerID">Initial value of the CustomerID property.</param>
    Public Shared Function CreateCustomers(ByVal companyName As String, ByVal customerID As String) As Customers
        ' Sets only the two non-nullable properties. Every other property stays Nothing until it
        ' is assigned.
        Dim newCustomers As New Customers()
        newCustomers.CompanyName = companyName
        newCustomers.CustomerID = customerID
        Return newCustomers
    End Function

#End Region
#Region "Primitive Properties"
    
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute()> _
    <DataMemberAttribute()> _
    Public Property Address() As String
        Get
            Return _Address
        End Get
        Set(ByVal value As  String)
            ' Changing and Changed must bracket the assignment in this order, so change tracking
            ' can record the value before and after. Removing either call, or moving the
            ' assignment outside them, breaks tracking.
            Me.ReportPropertyChanging("Address")
            ' True lets this column hold Nothing.
            Me._Address = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Address")
        End Set
    End Property
    Private _Address As String
    
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute()> _
    <DataMemberAttribute()> _
    Public Property City() As String
        Get
            Return _City
        End Get
        Set(ByVal value As  String)
            Me.ReportPropertyChanging("City")
            Me._City = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("City")
        End Set
    End Property
    Private _City As String
    
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property CompanyName() As String
        Get
            Return _CompanyName
        End Get
        Set(ByVal value As  String)
            Me.ReportPropertyChanging("CompanyName")
            ' False means Nothing is rejected: SetValidValue throws instead of storing it.
            ' CreateCustomers must therefore receive a non-Nothing companyName.
            Me._CompanyName = StructuralObject.SetValidValue(value, False)
            Me.ReportPropertyChanged("CompanyName")
        End Set
    End Property
    Private _CompanyName As String
    
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute()> _
    <DataMemberAttribute()> _
    Public Property ContactName() As String
        Get
            Return _ContactName
        End Get
        Set(ByVal value As  String)
            Me.ReportPropertyChanging("ContactName")
            Me._ContactName = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("ContactName")
        End Set
    End Property
    Private _ContactName As String
    
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute()> _
    <DataMemberAttribute()> _
    Public Property ContactTitle() As String
        Get
            Return _ContactTitle
        End Get
        Set(ByVal value As  String)
            Me.ReportPropertyChanging("ContactTitle")
            Me._ContactTitle = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("ContactTitle")
        End Set
    End Property
    Private _ContactTitle As String
    
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute()> _
    <DataMemberAttribute()> _
    Public Property Country() As String
        Get
            Return _Country
        End Get
        Set(ByVal value As  String)
            Me.ReportPropertyChanging("Country")
            Me._Country = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Country")
        End Set
    End Property
    Private _Country As String
    
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property CustomerID() As String
        Get
            Return _CustomerID
        End Get
        Set(ByVal value As  String)
            Me.ReportPropertyChanging("CustomerID")
            ' This is the entity key, and like CompanyName it does not accept Nothing.
            Me._CustomerID = StructuralObject.SetValidValue(value, False)
            Me.ReportPropertyChanged("CustomerID")
        End Set
    End Property
    Private _CustomerID As String
    
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute()> _
    <DataMemberAttribute()> _
    Public Property Fax() As String
        Get
            Return _Fax
        End Get
        Set(ByVal value As  String)
            Me.ReportPropertyChanging("Fax")
            Me._Fax = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Fax")
        End Set
    End Property
    Private _Fax As String
    
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute()> _
    <DataMemberAttribute()> _
    Public Property Phone() As String
        Get
            Return _Phone
        End Get
        Set(ByVal value As  String)
            Me.ReportPropertyChanging("Phone")
            Me._Phone = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Phone")
        End Set
    End Property
    Private _Phone As String
    
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute()> _
    <DataMemberAttribute()> _
    Public Property PostalCode() As String
        Get
            Return _PostalCode
        End Get
        Set(ByVal value As  String)
            Me.ReportPropertyChanging("PostalCode")
            Me._PostalCode = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("PostalCode")
        End Set
    End Property
    Private _PostalCode As String
    
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute()> _
    <DataMemberAttribute()> _
    Public Property Region() As String
        Get
            Return _Region
        End Get
        Set(ByVal value As  String)
            Me.ReportPropertyChanging("Region")
            Me._Region = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Region")
        End Set
    End Property
    Private _Region As String

#End Region
#Region "Navigation Properties"
    
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("northwndModel", "FK_Orders_Customers", "Orders")> _
    Public Property Orders() As EntityCollection(Of Orders)
        Get
            ' There is no backing field; the collection always comes from the relationship
            ' manager. The relationship name and role must match the FK_Orders_Customers
            ' association in the model.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Orders)("northwndModel.FK_Orders_Customers", "Orders")
        End Get
        Set(ByVal value As  EntityCollection(Of Orders))
            ' Assigning Nothing is ignored, so this setter can never clear the collection. It only
            ' hands a collection to the relationship manager.
            If (Not value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Orders)("northwndModel.FK_Orders_Customers", "Orders", value)
            End If
        End Set
    End Property

#End Region

End Class

#End Region
