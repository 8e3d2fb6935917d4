Imports System
Imports System.ComponentModel
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

'''<summary>
''' There are no comments for discounts in the schema.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="PubsModel", Name:="discounts"),
 Serializable(),
 DataContract(IsReference:=true)>
Public Class discounts
    Inherits EntityObject
    '''<summary>
    ''' Create a new discounts object.
    '''</summary>
    '''<param name="discount">Initial value of the discount property.</param>
    '''<param name="discounttype">Initial value of the discounttype property.</param>
    Public Shared Function Creatediscounts(discount As Decimal, discounttype As String) As discounts
        Dim discounts As New discounts
        discounts.discount = discount
        discounts.discounttype = discounttype
        Return discounts
    End Function
    '''<summary>
    ''' There are no comments for Property discount in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false, EntityKeyProperty:=true),
     DataMember()>
    Public Property discount() As Decimal
        Get
            Return Me._discount
        End Get
        Set
            Me.ReportPropertyChanging("discount")
            Me._discount = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("discount")
        End Set
    End Property
    Private _discount As Decimal
    '''<summary>
    ''' There are no comments for Property discounttype in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false, EntityKeyProperty:=true),
     DataMember()>
    Public Property discounttype() As String
        Get
            Return Me._discounttype
        End Get
        Set
            Me.ReportPropertyChanging("discounttype")
            Me._discounttype = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("discounttype")
        End Set
    End Property
    Private _discounttype As String
    '''<summary>
    ''' There are no comments for Property highqty in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),
     DataMember()>
    Public Property highqty() As Nullable(Of Short)
        Get
            Return Me._highqty
        End Get
        Set
            Me.ReportPropertyChanging("highqty")
            Me._highqty = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("highqty")
        End Set
    End Property
    Private _highqty As Nullable(Of Short)
    '''<summary>
    ''' There are no comments for Property lowqty in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),
     DataMember()>
    Public Property lowqty() As Nullable(Of Short)
        Get
            Return Me._lowqty
        End Get
        Set
            Me.ReportPropertyChanging("lowqty")
            Me._lowqty = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("lowqty")
        End Set
    End Property
    Private _lowqty As Nullable(Of Short)

    <XmlIgnore()>
    <SoapIgnore()>
    <EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__discounts__stor___0F975522", "stores"),
     DataMember()>
    Public Property stores() As stores
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of stores)("PubsModel.FK__discounts__stor___0F975522", "stores").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of stores)("PubsModel.FK__discounts__stor___0F975522", "stores").Value = value
        End Set
    End Property

    <BrowsableAttribute(false),
     DataMemberAttribute()>
    Public Property storesReference() As EntityReference(Of stores)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of stores)("PubsModel.FK__discounts__stor___0F975522", "stores")
        End Get
        Set
            If (Not value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of stores)("PubsModel.FK__discounts__stor___0F975522", "stores", value)
            End If
        End Set
    End Property
End Class
''' <summary>
''' There are no comments for employee in the schema.
''' </summary>
<EdmEntityTypeAttribute(NamespaceName:="PubsModel", Name:="employee"),
 Serializable(),
 DataContract(IsReference:=true)>
Public Class employee
    Inherits EntityObject
    '''<summary>
    ''' Create a new employee object.
    '''</summary>
    '''<param name="emp_id">Initial value of the emp_id property.</param>
    '''<param name="fname">Initial value of the fname property.</param>
    '''<param name="hire_date">Initial value of the hire_date property.</param>
    '''<param name="lname">Initial value of the lname property.</param>
    Public Shared Function Createemployee(emp_id As String, fname As String, hire_date As Date, lname As String) As employee
        Dim employee As New employee
        employee.emp_id = emp_id
        employee.fname = fname
        employee.hire_date = hire_date
        employee.lname = lname
        Return employee
    End Function
    '''<summary>
    ''' There are no comments for Property emp_id in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false, EntityKeyProperty:=true),
     DataMember()>
    Public Property emp_id() As String
        Get
            Return Me._emp_id
        End Get
        Set
            Me.ReportPropertyChanging("emp_id")
            Me._emp_id = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("emp_id")
        End Set
    End Property
    Private _emp_id As String
    '''<summary>
    ''' There are no comments for Property fname in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),
     DataMember()>
    Public Property fname() As String
        Get
            Return Me._fname
        End Get
        Set
            Me.ReportPropertyChanging("fname")
            Me._fname = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("fname")
        End Set
    End Property
    Private _fname As String
    '''<summary>
    ''' There are no comments for Property hire_date in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),
     DataMember()>
    Public Property hire_date() As Date
        Get
            Return Me._hire_date
        End Get
        Set
            Me.ReportPropertyChanging("hire_date")
            Me._hire_date = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("hire_date")
        End Set
    End Property
    Private _hire_date As Date
    '''<summary>
    ''' There are no comments for Property job_lvl in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),
     DataMember()>
    Public Property job_lvl() As Nullable(Of Byte)
        Get
            Return Me._job_lvl
        End Get
        Set
            Me.ReportPropertyChanging("job_lvl")
            Me._job_lvl = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("job_lvl")
        End Set
    End Property
    Private _job_lvl As Nullable(Of Byte)
    '''<summary>
    ''' There are no comments for Property lname in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),
     DataMember()>
    Public Property lname() As String
        Get
            Return Me._lname
        End Get
        Set
            Me.ReportPropertyChanging("lname")
            Me._lname = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("lname")
        End Set
    End Property
    Private _lname As String
    '''<summary>
    ''' There are no comments for Property minit in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),
     DataMember()>
    Public Property minit() As String
        Get
            Return Me._minit
        End Get
        Set
            Me.ReportPropertyChanging("minit")
            Me._minit = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("minit")
        End Set
    End Property
    Private _minit As String

    <XmlIgnore()>
    <SoapIgnore()>
    <EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__employee__job_id__1BFD2C07", "jobs"),
     DataMember()>
    Public Property jobs() As jobs
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of jobs)("PubsModel.FK__employee__job_id__1BFD2C07", "jobs").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of jobs)("PubsModel.FK__employee__job_id__1BFD2C07", "jobs").Value = value
        End Set
    End Property

    <BrowsableAttribute(false),
     DataMemberAttribute()>
    Public Property jobsReference() As EntityReference(Of jobs)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of jobs)("PubsModel.FK__employee__job_id__1BFD2C07", "jobs")
        End Get
        Set
            If (Not value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of jobs)("PubsModel.FK__employee__job_id__1BFD2C07", "jobs", value)
            End If
        End Set
    End Property

    <XmlIgnore()>
    <SoapIgnore()>
    <EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__employee__pub_id__1ED998B2", "publishers"),
     DataMember()>
    Public Property publishers() As publishers
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of publishers)("PubsModel.FK__employee__pub_id__1ED998B2", "publishers").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of publishers)("PubsModel.FK__employee__pub_id__1ED998B2", "publishers").Value = value
        End Set
    End Property

    <BrowsableAttribute(false),
     DataMemberAttribute()>
    Public Property publishersReference() As EntityReference(Of publishers)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of publishers)("PubsModel.FK__employee__pub_id__1ED998B2", "publishers")
        End Get
        Set
            If (Not value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of publishers)("PubsModel.FK__employee__pub_id__1ED998B2", "publishers", value)
            End If
        End Set
    End Property
End Class
'''<summary>
''' There are no comments for jobs in the schema.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="PubsModel", Name:="jobs"),
 Serializable(),
 DataContract(IsReference:=true)>
Public Class jobs
    Inherits EntityObject
    '''<summary>
    ''' Create a new jobs object.
    '''</summary>
    '''<param name="job_desc">Initial value of the job_desc property.</param>
    '''<param name="job_id">Initial value of the job_id property.</param>
    '''<param name="max_lvl">Initial value of the max_lvl property.</param>
    '''<param name="min_lvl">Initial value of the min_lvl property.</param>
    Public Shared Function Createjobs(job_desc As String, job_id As Short, max_lvl As Byte, min_lvl As Byte) As jobs
        Dim jobs As New jobs
        jobs.job_desc = job_desc
        jobs.job_id = job_id
        jobs.max_lvl = max_lvl
        jobs.min_lvl = min_lvl
        Return jobs
    End Function
    '''<summary>
    ''' There are no comments for Property job_desc in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),
     DataMember()>
    Public Property job_desc() As String
        Get
            Return Me._job_desc
        End Get
        Set
            Me.ReportPropertyChanging("job_desc")
            Me._job_desc = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("job_desc")
        End Set
    End Property
    Private _job_desc As String
    '''<summary>
    ''' There are no comments for Property job_id in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false, EntityKeyProperty:=true),
     DataMember()>
    Public Property job_id() As Short
        Get
            Return Me._job_id
        End Get
        Set
            Me.ReportPropertyChanging("job_id")
            Me._job_id = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("job_id")
        End Set
    End Property
    Private _job_id As Short
    '''<summary>
    ''' There are no comments for Property max_lvl in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),
     DataMember()>
    Public Property max_lvl() As Byte
        Get
            Return Me._max_lvl
        End Get
        Set
            Me.ReportPropertyChanging("max_lvl")
            Me._max_lvl = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("max_lvl")
        End Set
    End Property
    Private _max_lvl As Byte
    '''<summary>
    ''' There are no comments for Property min_lvl in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),
     DataMember()>
    Public Property min_lvl() As Byte
        Get
            Return Me._min_lvl
        End Get
        Set
            Me.ReportPropertyChanging("min_lvl")
            Me._min_lvl = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("min_lvl")
        End Set
    End Property
    Private _min_lvl As Byte

    <XmlIgnore()>
    <SoapIgnore()>
    <EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__employee__job_id__1BFD2C07", "employee"),
     DataMember()>
    Public Property employee() As EntityCollection(Of employee)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of employee)("PubsModel.FK__employee__job_id__1BFD2C07", "employee")
        End Get
        Set
            If (Not value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of employee)("PubsModel.FK__employee__job_id__1BFD2C07", "employee", value)
            End If
        End Set
    End Property

End Class
'''<summary>
''' There are no comments for pub_info in the schema.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="PubsModel", Name:="pub_info"),
 Serializable(),
 DataContract(IsReference:=true)>
Public Class pub_info
    Inherits EntityObject
    '''<summary>
    ''' Create a new pub_info object.
    '''</summary>
    '''<param name="pub_id">Initial value of the pub_id property.</param>
    Public Shared Function Createpub_info(pub_id As String) As pub_info
        Dim pub_info As New pub_info
        pub_info.pub_id = pub_id
        Return pub_info
    End Function
    '''<summary>
    ''' There are no comments for Property logo in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),
     DataMember()>
    Public Property logo() As Byte()
        Get
            Return StructuralObject.GetValidValue(Me._logo)
        End Get
        Set
            Me.ReportPropertyChanging("logo")
            Me._logo = StructuralObject.SetValidValue(value,true)
            Me.ReportPropertyChanged("logo")
        End Set
    End Property
    Private _logo As Byte()
    '''<summary>
    ''' There are no comments for Property pr_info in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),
     DataMember()>
    Public Property pr_info() As String
        Get
            Return Me._pr_info
        End Get
        Set
            Me.ReportPropertyChanging("pr_info")
            Me._pr_info = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("pr_info")
        End Set
    End Property
    Private _pr_info As String
    '''<summary>
    ''' There are no comments for Property pub_id in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false, EntityKeyProperty:=true),
     DataMember()>
    Public Property pub_id() As String
        Get
            Return Me._pub_id
        End Get
        Set
            Me.ReportPropertyChanging("pub_id")
            Me._pub_id = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("pub_id")
        End Set
    End Property
    Private _pub_id As String

    <XmlIgnore()>
    <SoapIgnore()>
    <EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__pub_info__pub_id__173876EA", "publishers"),
     DataMember()>
    Public Property publishers() As publishers
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of publishers)("PubsModel.FK__pub_info__pub_id__173876EA", "publishers").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of publishers)("PubsModel.FK__pub_info__pub_id__173876EA", "publishers").Value = value
        End Set
    End Property

    <BrowsableAttribute(false),
     DataMemberAttribute()>
    Public Property publishersReference() As EntityReference(Of publishers)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of publishers)("PubsModel.FK__pub_info__pub_id__173876EA", "publishers")
        End Get
        Set
            If (Not value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of publishers)("PubsModel.FK__pub_info__pub_id__173876EA", "publishers", value)
            End If
        End Set
    End Property
End Class
'''<summary>
''' There are no comments for publishers in the schema.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="PubsModel", Name:="publishers"),
 Serializable(),
 DataContract(IsReference:=true)>
Public Class publishers
    Inherits EntityObject
    '''<summary>
    ''' Create a new publishers object.
    '''</summary>
    '''<param name="pub_id">Initial value of the pub_id property.</param>
    Public Shared Function Createpublishers(pub_id As String) As publishers
        Dim publishers As New publishers
        publishers.pub_id = pub_id
        Return publishers
    End Function
    '''<summary>
    ''' There are no comments for Property city in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),
     DataMember()>
    Public Property city() As String
        Get
            Return Me._city
        End Get
        Set
            Me.ReportPropertyChanging("city")
            Me._city = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("city")
        End Set
    End Property
    Private _city As String
    '''<summary>
    ''' There are no comments for Property country in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),
     DataMember()>
    Public Property country() As String
        Get
            Return Me._country
        End Get
        Set
            Me.ReportPropertyChanging("country")
            Me._country = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("country")
        End Set
    End Property
    Private _country As String
    '''<summary>
    ''' There are no comments for Property pub_id in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false, EntityKeyProperty:=true),
     DataMember()>
    Public Property pub_id() As String
        Get
            Return Me._pub_id
        End Get
        Set
            Me.ReportPropertyChanging("pub_id")
            Me._pub_id = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("pub_id")
        End Set
    End Property
    Private _pub_id As String
    '''<summary>
    ''' There are no comments for Property pub_name in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),
     DataMember()>
    Public Property pub_name() As String
        Get
            Return Me._pub_name
        End Get
        Set
            Me.ReportPropertyChanging("pub_name")
            Me._pub_name = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("pub_name")
        End Set
    End Property
    Private _pub_name As String
    '''<summary>
    ''' There are no comments for Property state in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),
     DataMember()>
    Public Property state() As String
        Get
            Return Me._state
        End Get
        Set
            Me.ReportPropertyChanging("state")
            Me._state = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("state")
        End Set
    End Property
    Private _state As String

    <XmlIgnore()>
    <SoapIgnore()>
    <EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__employee__pub_id__1ED998B2", "employee"),
     DataMember()>
    Public Property employee() As EntityCollection(Of employee)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of employee)("PubsModel.FK__employee__pub_id__1ED998B2", "employee")
        End Get
        Set
            If (Not value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of employee)("PubsModel.FK__employee__pub_id__1ED998B2", "employee", value)
            End If
        End Set
    End Property

    <XmlIgnore()>
    <SoapIgnore()>
    <EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__pub_info__pub_id__173876EA", "pub_info"),
     DataMember()>
    Public Property pub_info() As pub_info
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of pub_info)("PubsModel.FK__pub_info__pub_id__173876EA", "pub_info").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of pub_info)("PubsModel.FK__pub_info__pub_id__173876EA", "pub_info").Value = value
        End Set
    End Property

    <BrowsableAttribute(false),
     DataMemberAttribute()>
    Public Property pub_infoReference() As EntityReference(Of pub_info)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of pub_info)("PubsModel.FK__pub_info__pub_id__173876EA", "pub_info")
        End Get
        Set
            If (Not value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of pub_info)("PubsModel.FK__pub_info__pub_id__173876EA", "pub_info", value)
            End If
        End Set
    End Property

    <XmlIgnore()>
    <SoapIgnore()>
    <EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__titles__pub_id__014935CB", "titles"),
     DataMember()>
    Public Property titles() As EntityCollection(Of titles)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of titles)("PubsModel.FK__titles__pub_id__014935CB", "titles")
        End Get
        Set
            If (Not value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of titles)("PubsModel.FK__titles__pub_id__014935CB", "titles", value)
            End If
        End Set
    End Property

End Class
'''<summary>
''' There are no comments for roysched in the schema.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="PubsModel", Name:="roysched"),
 Serializable(),
 DataContract(IsReference:=true)>
Public Class roysched
    Inherits EntityObject
    '''<summary>
    ''' Create a new roysched object.
    '''</summary>
    '''<param name="title_id">Initial value of the title_id property.</param>
    Public Shared Function Createroysched(title_id As String) As roysched
        Dim roysched As New roysched
        roysched.title_id = title_id
        Return roysched
    End Function
    '''<summary>
    ''' There are no comments for Property hirange in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),
     DataMember()>
    Public Property hirange() As Nullable(Of Integer)
        Get
            Return Me._hirange
        End Get
        Set
            Me.ReportPropertyChanging("hirange")
            Me._hirange = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("hirange")
        End Set
    End Property
    Private _hirange As Nullable(Of Integer)
    '''<summary>
    ''' There are no comments for Property lorange in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),
     DataMember()>
    Public Property lorange() As Nullable(Of Integer)
        Get
            Return Me._lorange
        End Get
        Set
            Me.ReportPropertyChanging("lorange")
            Me._lorange = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("lorange")
        End Set
    End Property
    Private _lorange As Nullable(Of Integer)
    '''<summary>
    ''' There are no comments for Property royalty in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(),
     DataMember()>
    Public Property royalty() As Nullable(Of Integer)
        Get
            Return Me._royalty
        End Get
        Set
            Me.ReportPropertyChanging("royalty")
            Me._royalty = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("royalty")
        End Set
    End Property
    Private _royalty As Nullable(Of Integer)
    '''<summary>
    ''' There are no comments for Property title_id in the schema.
    '''</summary>
    <EdmScalarPropertyAttribute(IsNullable:=false, EntityKeyProperty:=true),
     DataMember()>
    Public Property title_id() As String
        Get
            Return Me._title_id
        End Get
        Set
            Me.ReportPropertyChanging("title_id")
            Me._title_id = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("title_id")
        End Set
    End Property
    Private _title_id As String

    <XmlIgnore()>
    <SoapIgnore()>
    <EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__roysched__title___0DAF0CB0", "titles"),
     DataMember()>
    Public Property titles() As titles
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of titles)("PubsModel.FK__roysched__title___0DAF0CB0", "titles").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of titles)("PubsModel.FK__roysched__title___0DAF0CB0", "titles").Value = value
        End Set
    End Property

    <BrowsableAttribute(false),
     DataMemberAttribute()>
    Public Property titlesReference() As EntityReference(Of titles)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of titles)("PubsModel.FK__roysched__title___0DAF0CB0", "titles")
        End Get
        Set
            If (Not value Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of titles)("PubsModel.FK__roysched__title___0DAF0CB0", "titles", value)
            End If
        End Set
    End Property
End Class
