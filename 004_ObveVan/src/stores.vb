' Represents a store as an Entity Framework entity whose only key and only required value is
' stor_id; every other scalar accepts Nothing. Setters wrap each field write in change
' notifications for the object context. The discounts and sales collections come from the
' inherited relationship manager. The sales collection is the other end of the relationship that
' sales.stores names, so adding a sale here and setting that sale's stores property describe the
' same link.
Option Strict On
Option Explicit On

Imports System
Imports System.Data.EntityClient
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization


<Serializable(),  _
 DataContractAttribute(IsReference:=True), _
 EdmEntityTypeAttribute(NamespaceName:="PubsModel", Name:="stores")>  _
Public Class stores
    Inherits EntityObject
    #Region "Factory Method"
    '''<summary>
    '''Create a new stores object.
    '''</summary>
    '''<param name="stor_id">Initial value of stor_id.</param>
    Public Shared Function Createstores(stor_id As String) As stores
        ' Only stor_id is required, so city, state, stor_address, stor_name and zip stay Nothing
        ' until assigned.
        Dim stores As stores = New stores()
        stores.stor_id = stor_id
        Return stores
    End Function
    #End Region
    #Region "Primitive Properties"

    ''' <summary>
    ''' The attribute leaves IsNullable at its default of true, which matches the true passed to
    ''' SetValidValue below.
    ''' </summary>
    <EdmScalarPropertyAttribute(), DataMemberAttribute()>  _
    Public Property city As String
        Get
            Return _city
        End Get
        Set
            Call ReportPropertyChanging("city")
            ' Passing true accepts Nothing: city = Nothing stores Nothing, whereas stor_id =
            ' Nothing throws ConstraintException because its setter passes false.
            _city = StructuralObject.SetValidValue(value, true)
            Call ReportPropertyChanged("city")
        End Set
    End Property
    Private _city As String

    <EdmScalarPropertyAttribute(), DataMemberAttribute()>  _
    Public Property state As String
        Get
            Return _state
        End Get
        Set
            Call ReportPropertyChanging("state")
            _state = StructuralObject.SetValidValue(value, true)
            Call ReportPropertyChanged("state")
        End Set
    End Property
    Private _state As String

    <EdmScalarPropertyAttribute(), DataMemberAttribute()>  _
    Public Property stor_address As String
        Get
            Return _stor_address
        End Get
        Set
            Call ReportPropertyChanging("stor_address")
            _stor_address = StructuralObject.SetValidValue(value, true)
            Call ReportPropertyChanged("stor_address")
        End Set
    End Property
    Private _stor_address As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), DataMemberAttribute()>  _
    Public Property stor_id As String
        Get
            Return _stor_id
        End Get
        Set
            ' As the key, stor_id cannot be changed through this call once the store is attached
            ' and unchanged.
            Call ReportPropertyChanging("stor_id")
            _stor_id = StructuralObject.SetValidValue(value, false)
            Call ReportPropertyChanged("stor_id")
        End Set
    End Property
    Private _stor_id As String

    <EdmScalarPropertyAttribute(), DataMemberAttribute()>  _
    Public Property stor_name As String
        Get
            Return _stor_name
        End Get
        Set
            Call ReportPropertyChanging("stor_name")
            _stor_name = StructuralObject.SetValidValue(value, true)
            Call ReportPropertyChanged("stor_name")
        End Set
    End Property
    Private _stor_name As String

    <EdmScalarPropertyAttribute(), DataMemberAttribute()>  _
    Public Property zip As String
        Get
            Return _zip
        End Get
        Set
            Call ReportPropertyChanging("zip")
            _zip = StructuralObject.SetValidValue(value, true)
            Call ReportPropertyChanged("zip")
        End Set
    End Property
    Private _zip As String

    #End Region
    #Region "Navigation Properties"

    <XmlIgnoreAttribute(), SoapIgnoreAttribute(), DataMemberAttribute(), EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__discounts__stor___0F975522", "discounts")>  _
    Public Property discounts As EntityCollection(Of discounts)
        Get
            ' Returns the live EntityCollection; adding or removing items changes the relationship
            ' itself rather than a copy.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of discounts)("PubsModel.FK__discounts__stor___0F975522", "discounts")
        End Get
        Set
            ' Nothing is ignored, so the existing collection stays in place; a non-null one goes
            ' to InitializeRelatedCollection, as during deserialization.
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of discounts)("PubsModel.FK__discounts__stor___0F975522", "discounts", value)
            End If
        End Set
    End Property

    <XmlIgnoreAttribute(), SoapIgnoreAttribute(), DataMemberAttribute(), EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__sales__stor_id__0AD2A005", "sales")>  _
    Public Property sales As EntityCollection(Of sales)
        Get
            ' The collection fills only when loaded, for example by calling Load on it or through
            ' an Include in the query.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of sales)("PubsModel.FK__sales__stor_id__0AD2A005", "sales")
        End Get
        Set
            ' Same guard as discounts: assigning Nothing changes nothing.
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of sales)("PubsModel.FK__sales__stor_id__0AD2A005", "sales", value)
            End If
        End Set
    End Property
    #End Region
End Class
