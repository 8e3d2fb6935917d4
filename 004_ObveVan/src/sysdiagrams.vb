' Represents a stored diagram as an Entity Framework entity keyed on diagram_id, with required
' name and principal_id and optional definition bytes and version. It has no navigation
' properties, so it links to no other entity here. Each setter brackets the field write with
' change notifications for the object context.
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
 EdmEntityTypeAttribute(NamespaceName:="PubsModel", Name:="sysdiagrams")>  _
Public Class sysdiagrams
    Inherits EntityObject
    #Region "Factory Method"
    '''<summary>
    '''Create a new sysdiagrams object.
    '''</summary>
    '''<param name="diagram_id">Initial value of diagram_id.</param>
    '''<param name="name">Initial value of name.</param>
    '''<param name="principal_id">Initial value of principal_id.</param>
    Public Shared Function Createsysdiagrams(diagram_id As Integer, name As String, principal_id As Integer) As sysdiagrams
        ' diagram_id and principal_id are value types, so only a Nothing name can make the factory
        ' throw.
        Dim sysdiagrams As sysdiagrams = New sysdiagrams()
        sysdiagrams.diagram_id = diagram_id
        sysdiagrams.name = name
        sysdiagrams.principal_id = principal_id
        Return sysdiagrams
    End Function
    #End Region
    #Region "Primitive Properties"

    <EdmScalarPropertyAttribute(), DataMemberAttribute()>  _
    Public Property definition As Byte()
        Get
            ' Unlike the other getters, this one goes through GetValidValue; a caller who edits
            ' the returned bytes should assign the array back so the change is reported.
            Return StructuralObject.GetValidValue(_definition)
        End Get
        Set
            Call ReportPropertyChanging("definition")
            ' Passing true accepts Nothing, so a diagram may have no definition.
            _definition = StructuralObject.SetValidValue(value, true)
            Call ReportPropertyChanged("definition")
        End Set
    End Property
    Private _definition As Byte()

    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), DataMemberAttribute()>  _
    Public Property diagram_id As Integer
        Get
            Return _diagram_id
        End Get
        Set
            Call ReportPropertyChanging("diagram_id")
            ' As the key, diagram_id is refused here once the entity is attached and unchanged.
            _diagram_id = StructuralObject.SetValidValue(value)
            Call ReportPropertyChanged("diagram_id")
        End Set
    End Property
    Private _diagram_id As Integer

    <EdmScalarPropertyAttribute(IsNullable:=False), DataMemberAttribute()>  _
    Public Property name As String
        Get
            Return _name
        End Get
        Set
            Call ReportPropertyChanging("name")
            ' Passing false makes a Nothing name throw ConstraintException.
            _name = StructuralObject.SetValidValue(value, false)
            Call ReportPropertyChanged("name")
        End Set
    End Property
    Private _name As String

    <EdmScalarPropertyAttribute(IsNullable:=False), DataMemberAttribute()>  _
    Public Property principal_id As Integer
        Get
            Return _principal_id
        End Get
        Set
            Call ReportPropertyChanging("principal_id")
            _principal_id = StructuralObject.SetValidValue(value)
            Call ReportPropertyChanged("principal_id")
        End Set
    End Property
    Private _principal_id As Integer

    <EdmScalarPropertyAttribute(), DataMemberAttribute()>  _
    Public Property version As Global.System.Nullable(Of Integer)
        Get
            Return _version
        End Get
        Set
            Call ReportPropertyChanging("version")
            ' Assigning Nothing stores a Nullable with HasValue False, which reads back as no
            ' version rather than 0.
            _version = StructuralObject.SetValidValue(value)
            Call ReportPropertyChanged("version")
        End Set
    End Property
    Private _version As Global.System.Nullable(Of Integer)

    #End Region
End Class
