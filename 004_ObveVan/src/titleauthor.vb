' Represents the link that pairs one author with one title as an Entity Framework entity keyed on
' au_id and title_id together. Scalar setters wrap each write in change notifications and reject
' Nothing for the two key strings, while au_ord and royaltyper are optional numbers. The authors
' and titles references go through the inherited relationship manager. The titles side names the
' same relationship as titles.titleauthor, so setting it and adding to that collection describe
' one link.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data.EntityClient
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization


<Serializable(),  _
 DataContractAttribute(IsReference:=True), _
 EdmEntityTypeAttribute(NamespaceName:="PubsModel", Name:="titleauthor")>  _
Public Class titleauthor
    Inherits EntityObject
    #Region "Factory Method"
    '''<summary>
    '''Create a new titleauthor object.
    '''</summary>
    '''<param name="au_id">Initial value of au_id.</param>
    '''<param name="title_id">Initial value of title_id.</param>
    Public Shared Function Createtitleauthor(au_id As String, title_id As String) As titleauthor
        ' Only the key strings are required, so au_ord and royaltyper start with no value;
        ' Createtitleauthor(Nothing, t) throws ConstraintException at the au_id line.
        Dim titleauthor As titleauthor = New titleauthor()
        titleauthor.au_id = au_id
        titleauthor.title_id = title_id
        Return titleauthor
    End Function
    #End Region
    #Region "Primitive Properties"

    ''' <summary>
    ''' Because the key is composite, author A can pair with titles T1 and T2 as two entities, but
    ''' two A/T1 pairs share one key.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), DataMemberAttribute()>  _
    Public Property au_id As String
        Get
            Return _au_id
        End Get
        Set
            ' The tracker refuses a key change here once the entity is attached and unchanged.
            Call ReportPropertyChanging("au_id")
            _au_id = StructuralObject.SetValidValue(value, false)
            Call ReportPropertyChanged("au_id")
        End Set
    End Property
    Private _au_id As String

    <EdmScalarPropertyAttribute(), DataMemberAttribute()>  _
    Public Property au_ord As Global.System.Nullable(Of Byte)
        Get
            Return _au_ord
        End Get
        Set
            Call ReportPropertyChanging("au_ord")
            _au_ord = StructuralObject.SetValidValue(value)
            Call ReportPropertyChanged("au_ord")
        End Set
    End Property
    Private _au_ord As Global.System.Nullable(Of Byte)

    <EdmScalarPropertyAttribute(), DataMemberAttribute()>  _
    Public Property royaltyper As Global.System.Nullable(Of Integer)
        Get
            Return _royaltyper
        End Get
        Set
            Call ReportPropertyChanging("royaltyper")
            _royaltyper = StructuralObject.SetValidValue(value)
            Call ReportPropertyChanged("royaltyper")
        End Set
    End Property
    Private _royaltyper As Global.System.Nullable(Of Integer)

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

    <XmlIgnoreAttribute(), SoapIgnoreAttribute(), DataMemberAttribute(), EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__titleauth__au_id__0519C6AF", "authors")>  _
    Public Property authors As authors
        Get
            ' Value may be Nothing until the author is loaded or attached; authorsReference
            ' exposes the reference itself.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of authors)("PubsModel.FK__titleauth__au_id__0519C6AF", "authors").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of authors)("PubsModel.FK__titleauth__au_id__0519C6AF", "authors").Value = value
        End Set
    End Property

    <BrowsableAttribute(False), DataMemberAttribute()>  _
    Public Property authorsReference As EntityReference(Of authors)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of authors)("PubsModel.FK__titleauth__au_id__0519C6AF", "authors")
        End Get
        Set
            ' Nothing is ignored; a non-null reference is handed to InitializeRelatedReference.
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of authors)("PubsModel.FK__titleauth__au_id__0519C6AF", "authors", value)
            End If
        End Set
    End Property

    <XmlIgnoreAttribute(), SoapIgnoreAttribute(), DataMemberAttribute(), EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__titleauth__title__060DEAE8", "titles")>  _
    Public Property titles As titles
        Get
            ' When both entities share a context, setting this also puts the link in that title's
            ' titleauthor collection.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of titles)("PubsModel.FK__titleauth__title__060DEAE8", "titles").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of titles)("PubsModel.FK__titleauth__title__060DEAE8", "titles").Value = value
        End Set
    End Property

    <BrowsableAttribute(False), DataMemberAttribute()>  _
    Public Property titlesReference As EntityReference(Of titles)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of titles)("PubsModel.FK__titleauth__title__060DEAE8", "titles")
        End Get
        Set
            ' Same null guard as authorsReference.
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of titles)("PubsModel.FK__titleauth__title__060DEAE8", "titles", value)
            End If
        End Set
    End Property
    #End Region
End Class
