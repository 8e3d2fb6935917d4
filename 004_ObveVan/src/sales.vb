' Represents one order line tying a store to a title as an Entity Framework entity whose key is
' ord_num, stor_id and title_id together. Each scalar setter brackets its field write with change
' notifications so the object context can track edits, and the string setters reject Nothing. The
' stores and titles properties reach the related entities through the inherited relationship
' manager. They name the same relationships that stores.sales and titles.sales use for the other
' end.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data.EntityClient
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization


''' <summary>
''' The EdmEntityType namespace and name must match the conceptual model, since the context uses
''' them to map query results onto this class.
''' </summary>
<Serializable(),  _
 DataContractAttribute(IsReference:=True), _
 EdmEntityTypeAttribute(NamespaceName:="PubsModel", Name:="sales")>  _
Public Class sales
    Inherits EntityObject
    #Region "Factory Method"
    '''<summary>
    '''Create a new sales object.
    '''</summary>
    '''<param name="ord_date">Initial value of ord_date.</param>
    '''<param name="ord_num">Initial value of ord_num.</param>
    '''<param name="payterms">Initial value of payterms.</param>
    '''<param name="qty">Initial value of qty.</param>
    '''<param name="stor_id">Initial value of stor_id.</param>
    '''<param name="title_id">Initial value of title_id.</param>
    Public Shared Function Createsales(ord_date As Date, ord_num As String, payterms As String, qty As Short, stor_id As String, title_id As String) As sales
        ' Each value goes through its public setter, so a Nothing string throws
        ' ConstraintException at that line; Createsales(d, Nothing, ...) fails at ord_num before
        ' payterms or any later value is set.
        Dim sales As sales = New sales()
        sales.ord_date = ord_date
        sales.ord_num = ord_num
        sales.payterms = payterms
        sales.qty = qty
        sales.stor_id = stor_id
        sales.title_id = title_id
        Return sales
    End Function
    #End Region
    #Region "Primitive Properties"

    <EdmScalarPropertyAttribute(IsNullable:=False), DataMemberAttribute()>  _
    Public Property ord_date As Date
        Get
            Return _ord_date
        End Get
        Set
            ' Changing must precede the write and Changed must follow it; the tracker pairs the
            ' two calls around the assignment to record the property as modified.
            Call ReportPropertyChanging("ord_date")
            _ord_date = StructuralObject.SetValidValue(value)
            Call ReportPropertyChanged("ord_date")
        End Set
    End Property
    ''' <summary>
    ''' Writing this field directly skips the notifications, so the change tracker never sees the
    ''' edit.
    ''' </summary>
    Private _ord_date As Date

    ''' <summary>
    ''' One of three key members: two sales with the same ord_num but different stor_id values are
    ''' distinct entities.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), DataMemberAttribute()>  _
    Public Property ord_num As String
        Get
            Return _ord_num
        End Get
        Set
            ' For a key member, the tracker refuses this call once the entity is attached and
            ' unchanged, so key values belong before attaching.
            Call ReportPropertyChanging("ord_num")
            ' With false, SetValidValue throws ConstraintException when value is Nothing.
            _ord_num = StructuralObject.SetValidValue(value, false)
            Call ReportPropertyChanged("ord_num")
        End Set
    End Property
    Private _ord_num As String

    <EdmScalarPropertyAttribute(IsNullable:=False), DataMemberAttribute()>  _
    Public Property payterms As String
        Get
            Return _payterms
        End Get
        Set
            Call ReportPropertyChanging("payterms")
            _payterms = StructuralObject.SetValidValue(value, false)
            Call ReportPropertyChanged("payterms")
        End Set
    End Property
    Private _payterms As String

    <EdmScalarPropertyAttribute(IsNullable:=False), DataMemberAttribute()>  _
    Public Property qty As Short
        Get
            Return _qty
        End Get
        Set
            ' Callers holding an Integer must convert explicitly under Option Strict, and
            ' CShort(40000) overflows before this setter runs.
            Call ReportPropertyChanging("qty")
            _qty = StructuralObject.SetValidValue(value)
            Call ReportPropertyChanged("qty")
        End Set
    End Property
    Private _qty As Short

    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), DataMemberAttribute()>  _
    Public Property stor_id As String
        Get
            Return _stor_id
        End Get
        Set
            Call ReportPropertyChanging("stor_id")
            _stor_id = StructuralObject.SetValidValue(value, false)
            Call ReportPropertyChanged("stor_id")
        End Set
    End Property
    Private _stor_id As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), DataMemberAttribute()>  _
    Public Property title_id As String
        Get
            Return _title_id
        End Get
        Set
            Call ReportPropertyChanging("title_id")
            _title_id = StructuralObject.SetValidValue(value, false)
            Call ReportPropertyChanged("title_id")
        End Set
    End Property
    Private _title_id As String

    #End Region
    #Region "Navigation Properties"

    <XmlIgnoreAttribute(), SoapIgnoreAttribute(), DataMemberAttribute(), EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__sales__stor_id__0AD2A005", "stores")>  _
    Public Property stores As stores
        Get
            ' Value may be Nothing when the store has not been loaded or attached; storesReference
            ' exposes the reference this reads through.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of stores)("PubsModel.FK__sales__stor_id__0AD2A005", "stores").Value
        End Get
        Set
            ' Assigning Value relinks the sale, and assigning Nothing removes the link; the
            ' relationship and role strings must match the model exactly.
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of stores)("PubsModel.FK__sales__stor_id__0AD2A005", "stores").Value = value
        End Set
    End Property

    <BrowsableAttribute(False), DataMemberAttribute()>  _
    Public Property storesReference As EntityReference(Of stores)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of stores)("PubsModel.FK__sales__stor_id__0AD2A005", "stores")
        End Get
        Set
            ' Nothing is ignored, leaving the current reference in place; a non-null value is
            ' handed to InitializeRelatedReference, as a deserializer does through the DataMember.
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of stores)("PubsModel.FK__sales__stor_id__0AD2A005", "stores", value)
            End If
        End Set
    End Property

    <XmlIgnoreAttribute(), SoapIgnoreAttribute(), DataMemberAttribute(), EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__sales__title_id__0BC6C43E", "titles")>  _
    Public Property titles As titles
        Get
            ' Same pattern as stores, over the relationship that titles.sales uses from the title
            ' side.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of titles)("PubsModel.FK__sales__title_id__0BC6C43E", "titles").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of titles)("PubsModel.FK__sales__title_id__0BC6C43E", "titles").Value = value
        End Set
    End Property

    <BrowsableAttribute(False), DataMemberAttribute()>  _
    Public Property titlesReference As EntityReference(Of titles)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of titles)("PubsModel.FK__sales__title_id__0BC6C43E", "titles")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of titles)("PubsModel.FK__sales__title_id__0BC6C43E", "titles", value)
            End If
        End Set
    End Property
    #End Region
End Class
