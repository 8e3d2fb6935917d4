namespace MilaVel
{
    using System;
    using System.ComponentModel;
    using System.Data.EntityClient;
    using System.Data.Objects;
    using System.Data.Objects.DataClasses;
    using System.Runtime.Serialization;
    using System.Xml.Serialization;

    [EdmEntityTypeAttribute(NamespaceName="PubsModel", Name="authors")]
    [Serializable()]
    [DataContractAttribute(IsReference=true)]
    public partial class authors : EntityObject
    {
        #region Factory Method
    
        /// <summary>
        /// Create a new authors object.
        /// </summary>
        /// <param name="au_fname">Initial value of the au_fname property.</param>
        /// <param name="au_id">Initial value of the au_id property.</param>
        /// <param name="au_lname">Initial value of the au_lname property.</param>
        /// <param name="contract">Initial value of the contract property.</param>
        /// <param name="phone">Initial value of the phone property.</param>
        public static authors Createauthors(global::System.String au_fname, global::System.String au_id, global::System.String au_lname, global::System.Boolean contract, global::System.String phone)
        {
            authors authors = new authors();
            authors.au_fname = au_fname;
            authors.au_id = au_id;
            authors.au_lname = au_lname;
            authors.contract = contract;
            authors.phone = phone;
            return authors;
        }

        #endregion
        #region Primitive Properties
    
        [EdmScalarPropertyAttribute()]
        [DataMemberAttribute()]
        public global::System.String address
        {
            get
            {
                return _address;
            }
            set
            {
                this.OnaddressChanging(value);
                this.ReportPropertyChanging("address");
                _address = StructuralObject.SetValidValue(value, true);
                this.ReportPropertyChanged("address");
                this.OnaddressChanged();
            }
        }
        private global::System.String _address;
        partial void OnaddressChanging(global::System.String value);
        partial void OnaddressChanged();
    
        [EdmScalarPropertyAttribute(IsNullable=false)]
        [DataMemberAttribute()]
        public global::System.String au_fname
        {
            get
            {
                return _au_fname;
            }
            set
            {
                this.Onau_fnameChanging(value);
                this.ReportPropertyChanging("au_fname");
                _au_fname = StructuralObject.SetValidValue(value, false);
                this.ReportPropertyChanged("au_fname");
                this.Onau_fnameChanged();
            }
        }
        private global::System.String _au_fname;
        partial void Onau_fnameChanging(global::System.String value);
        partial void Onau_fnameChanged();
    
        [EdmScalarPropertyAttribute(EntityKeyProperty=true, IsNullable=false)]
        [DataMemberAttribute()]
        public global::System.String au_id
        {
            get
            {
                return _au_id;
            }
            set
            {
                this.Onau_idChanging(value);
                this.ReportPropertyChanging("au_id");
                _au_id = StructuralObject.SetValidValue(value, false);
                this.ReportPropertyChanged("au_id");
                this.Onau_idChanged();
            }
        }
        private global::System.String _au_id;
        partial void Onau_idChanging(global::System.String value);
        partial void Onau_idChanged();
    
        [EdmScalarPropertyAttribute(IsNullable=false)]
        [DataMemberAttribute()]
        public global::System.String au_lname
        {
            get
            {
                return _au_lname;
            }
            set
            {
                this.Onau_lnameChanging(value);
                this.ReportPropertyChanging("au_lname");
                _au_lname = StructuralObject.SetValidValue(value, false);
                this.ReportPropertyChanged("au_lname");
                this.Onau_lnameChanged();
            }
        }
        private global::System.String _au_lname;
        partial void Onau_lnameChanging(global::System.String value);
        partial void Onau_lnameChanged();
    
        [EdmScalarPropertyAttribute()]
        [DataMemberAttribute()]
        public global::System.String city
        {
            get
            {
                return _city;
            }
            set
            {
                this.OncityChanging(value);
                this.ReportPropertyChanging("city");
                _city = StructuralObject.SetValidValue(value, true);
                this.ReportPropertyChanged("city");
                this.OncityChanged();
            }
        }
        private global::System.String _city;
        partial void OncityChanging(global::System.String value);
        partial void OncityChanged();
    
        [EdmScalarPropertyAttribute(IsNullable=false)]
        [DataMemberAttribute()]
        public global::System.Boolean contract
        {
            get
            {
                return _contract;
            }
            set
            {
                this.OncontractChanging(value);
                this.ReportPropertyChanging("contract");
                _contract = StructuralObject.SetValidValue(value);
                this.ReportPropertyChanged("contract");
                this.OncontractChanged();
            }
        }
        private global::System.Boolean _contract;
        partial void OncontractChanging(global::System.Boolean value);
        partial void OncontractChanged();
    
        [EdmScalarPropertyAttribute(IsNullable=false)]
        [DataMemberAttribute()]
        public global::System.String phone
        {
            get
            {
                return _phone;
            }
            set
            {
                this.OnphoneChanging(value);
                this.ReportPropertyChanging("phone");
                _phone = StructuralObject.SetValidValue(value, false);
                this.ReportPropertyChanged("phone");
                this.OnphoneChanged();
            }
        }
        private global::System.String _phone;
        partial void OnphoneChanging(global::System.String value);
        partial void OnphoneChanged();
    
        [EdmScalarPropertyAttribute()]
        [DataMemberAttribute()]
        public global::System.String state
        {
            get
            {
                return _state;
            }
            set
            {
                this.OnstateChanging(value);
                this.ReportPropertyChanging("state");
                _state = StructuralObject.SetValidValue(value, true);
                this.ReportPropertyChanged("state");
                this.OnstateChanged();
            }
        }
        private global::System.String _state;
        partial void OnstateChanging(global::System.String value);
        partial void OnstateChanged();
    
        [EdmScalarPropertyAttribute()]
        [DataMemberAttribute()]
        public global::System.String zip
        {
            get
            {
                return _zip;
            }
            set
            {
                this.OnzipChanging(value);
                this.ReportPropertyChanging("zip");
                _zip = StructuralObject.SetValidValue(value, true);
                this.ReportPropertyChanged("zip");
                this.OnzipChanged();
            }
        }
        private global::System.String _zip;
        partial void OnzipChanging(global::System.String value);
        partial void OnzipChanged();

        #endregion

        #region Navigation Properties
    
        [XmlIgnoreAttribute()]
        [SoapIgnoreAttribute()]
        [DataMemberAttribute()]
        [EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__titleauth__au_id__0519C6AF", "titleauthor")]
        public EntityCollection<titleauthor> titleauthor
        {
            get
            {
                return ((IEntityWithRelationships)this).RelationshipManager.GetRelatedCollection<titleauthor>("PubsModel.FK__titleauth__au_id__0519C6AF", "titleauthor");
            }
            set
            {
                if ((value != null))
                {
                    ((IEntityWithRelationships)this).RelationshipManager.InitializeRelatedCollection<titleauthor>("PubsModel.FK__titleauth__au_id__0519C6AF", "titleauthor", value);
                }
            }
        }

        #endregion
    }
    
    [EdmEntityTypeAttribute(NamespaceName="PubsModel", Name="discounts")]
    [Serializable()]
    [DataContractAttribute(IsReference=true)]
    public partial class discounts : EntityObject
    {
        #region Factory Method
    
        /// <summary>
        /// Create a new discounts object.
        /// </summary>
        /// <param name="discount">Initial value of the discount property.</param>
        /// <param name="discounttype">Initial value of the discounttype property.</param>
        public static discounts Creatediscounts(global::System.Decimal discount, global::System.String discounttype)
        {
            discounts discounts = new discounts();
            discounts.discount = discount;
            discounts.discounttype = discounttype;
            return discounts;
        }

        #endregion
        #region Primitive Properties
    
        [EdmScalarPropertyAttribute(EntityKeyProperty=true, IsNullable=false)]
        [DataMemberAttribute()]
        public global::System.Decimal discount
        {
            get
            {
                return _discount;
            }
            set
            {
                this.OndiscountChanging(value);
                this.ReportPropertyChanging("discount");
                _discount = StructuralObject.SetValidValue(value);
                this.ReportPropertyChanged("discount");
                this.OndiscountChanged();
            }
        }
        private global::System.Decimal _discount;
        partial void OndiscountChanging(global::System.Decimal value);
        partial void OndiscountChanged();
    
        [EdmScalarPropertyAttribute(EntityKeyProperty=true, IsNullable=false)]
        [DataMemberAttribute()]
        public global::System.String discounttype
        {
            get
            {
                return _discounttype;
            }
            set
            {
                this.OndiscounttypeChanging(value);
                this.ReportPropertyChanging("discounttype");
                _discounttype = StructuralObject.SetValidValue(value, false);
                this.ReportPropertyChanged("discounttype");
                this.OndiscounttypeChanged();
            }
        }
        private global::System.String _discounttype;
        partial void OndiscounttypeChanging(global::System.String value);
        partial void OndiscounttypeChanged();
    
        [EdmScalarPropertyAttribute()]
        [DataMemberAttribute()]
        public Nullable<global::System.Int16> highqty
        {
            get
            {
                return _highqty;
            }
            set
            {
                this.OnhighqtyChanging(value);
                this.ReportPropertyChanging("highqty");
                _highqty = StructuralObject.SetValidValue(value);
                this.ReportPropertyChanged("highqty");
                this.OnhighqtyChanged();
            }
        }
        private Nullable<global::System.Int16> _highqty;
        partial void OnhighqtyChanging(Nullable<global::System.Int16> value);
        partial void OnhighqtyChanged();
    
        [EdmScalarPropertyAttribute()]
        [DataMemberAttribute()]
        public Nullable<global::System.Int16> lowqty
        {
            get
            {
                return _lowqty;
            }
            set
            {
                this.OnlowqtyChanging(value);
                this.ReportPropertyChanging("lowqty");
                _lowqty = StructuralObject.SetValidValue(value);
                this.ReportPropertyChanged("lowqty");
                this.OnlowqtyChanged();
            }
        }
        private Nullable<global::System.Int16> _lowqty;
        partial void OnlowqtyChanging(Nullable<global::System.Int16> value);
        partial void OnlowqtyChanged();

        #endregion

        #region Navigation Properties
    
        [XmlIgnoreAttribute()]
        [SoapIgnoreAttribute()]
        [DataMemberAttribute()]
        [EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__discounts__stor___0F975522", "stores")]
        public stores stores
        {
            get
            {
                return ((IEntityWithRelationships)this).RelationshipManager.GetRelatedReference<stores>("PubsModel.FK__discounts__stor___0F975522", "stores").Value;
            }
            set
            {
                ((IEntityWithRelationships)this).RelationshipManager.GetRelatedReference<stores>("PubsModel.FK__discounts__stor___0F975522", "stores").Value = value;
            }
        }
        [BrowsableAttribute(false)]
        [DataMemberAttribute()]
        public EntityReference<stores> storesReference
        {
            get
            {
                return ((IEntityWithRelationships)this).RelationshipManager.GetRelatedReference<stores>("PubsModel.FK__discounts__stor___0F975522", "stores");
            }
            set
            {
                if ((value != null))
                {
                    ((IEntityWithRelationships)this).RelationshipManager.InitializeRelatedReference<stores>("PubsModel.FK__discounts__stor___0F975522", "stores", value);
                }
            }
        }

        #endregion
    }
    
    [EdmEntityTypeAttribute(NamespaceName="PubsModel", Name="employee")]
    [Serializable()]
    [DataContractAttribute(IsReference=true)]
    public partial class employee : EntityObject
    {
        #region Factory Method
    
        /// <summary>
        /// Create a new employee object.
        /// </summary>
        /// <param name="emp_id">Initial value of the emp_id property.</param>
        /// <param name="fname">Initial value of the fname property.</param>
        /// <param name="hire_date">Initial value of the hire_date property.</param>
        /// <param name="lname">Initial value of the lname property.</param>
        public static employee Createemployee(global::System.String emp_id, global::System.String fname, global::System.DateTime hire_date, global::System.String lname)
        {
            employee employee = new employee();
            employee.emp_id = emp_id;
            employee.fname = fname;
            employee.hire_date = hire_date;
            employee.lname = lname;
            return employee;
        }

        #endregion
        #region Primitive Properties
    
        [EdmScalarPropertyAttribute(EntityKeyProperty=true, IsNullable=false)]
        [DataMemberAttribute()]
        public global::System.String emp_id
        {
            get
            {
                return _emp_id;
            }
            set
            {
                this.Onemp_idChanging(value);
                this.ReportPropertyChanging("emp_id");
                _emp_id = StructuralObject.SetValidValue(value, false);
                this.ReportPropertyChanged("emp_id");
                this.Onemp_idChanged();
            }
        }
        private global::System.String _emp_id;
        partial void Onemp_idChanging(global::System.String value);
        partial void Onemp_idChanged();
    
        [EdmScalarPropertyAttribute(IsNullable=false)]
        [DataMemberAttribute()]
        public global::System.String fname
        {
            get
            {
                return _fname;
            }
            set
            {
                this.OnfnameChanging(value);
                this.ReportPropertyChanging("fname");
                _fname = StructuralObject.SetValidValue(value, false);
                this.ReportPropertyChanged("fname");
                this.OnfnameChanged();
            }
        }
        private global::System.String _fname;
        partial void OnfnameChanging(global::System.String value);
        partial void OnfnameChanged();
    
        [EdmScalarPropertyAttribute(IsNullable=false)]
        [DataMemberAttribute()]
        public global::System.DateTime hire_date
        {
            get
            {
                return _hire_date;
            }
            set
            {
                this.Onhire_dateChanging(value);
                this.ReportPropertyChanging("hire_date");
                _hire_date = StructuralObject.SetValidValue(value);
                this.ReportPropertyChanged("hire_date");
                this.Onhire_dateChanged();
            }
        }
        private global::System.DateTime _hire_date;
        partial void Onhire_dateChanging(global::System.DateTime value);
        partial void Onhire_dateChanged();
    
        [EdmScalarPropertyAttribute()]
        [DataMemberAttribute()]
        public Nullable<global::System.Byte> job_lvl
        {
            get
            {
                return _job_lvl;
            }
            set
            {
                this.Onjob_lvlChanging(value);
                this.ReportPropertyChanging("job_lvl");
                _job_lvl = StructuralObject.SetValidValue(value);
                this.ReportPropertyChanged("job_lvl");
                this.Onjob_lvlChanged();
            }
        }
        private Nullable<global::System.Byte> _job_lvl;
        partial void Onjob_lvlChanging(Nullable<global::System.Byte> value);
        partial void Onjob_lvlChanged();
    
        [EdmScalarPropertyAttribute(IsNullable=false)]
        [DataMemberAttribute()]
        public global::System.String lname
        {
            get
            {
                return _lname;
            }
            set
            {
                this.OnlnameChanging(value);
                this.ReportPropertyChanging("lname");
                _lname = StructuralObject.SetValidValue(value, false);
                this.ReportPropertyChanged("lname");
                this.OnlnameChanged();
            }
        }
        private global::System.String _lname;
        partial void OnlnameChanging(global::System.String value);
        partial void OnlnameChanged();
    
        [EdmScalarPropertyAttribute()]
        [DataMemberAttribute()]
        public global::System.String minit
        {
            get
            {
                return _minit;
            }
            set
            {
                this.OnminitChanging(value);
                this.ReportPropertyChanging("minit");
                _minit = StructuralObject.SetValidValue(value, true);
                this.ReportPropertyChanged("minit");
                this.OnminitChanged();
            }
        }
        private global::System.String _minit;
        partial void OnminitChanging(global::System.String value);
        partial void OnminitChanged();

        #endregion

        #region Navigation Properties
    
        [XmlIgnoreAttribute()]
        [SoapIgnoreAttribute()]
        [DataMemberAttribute()]
        [EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__employee__job_id__1BFD2C07", "jobs")]
        public jobs jobs
        {
            get
            {
                return ((IEntityWithRelationships)this).RelationshipManager.GetRelatedReference<jobs>("PubsModel.FK__employee__job_id__1BFD2C07", "jobs").Value;
            }
            set
            {
                ((IEntityWithRelationships)this).RelationshipManager.GetRelatedReference<jobs>("PubsModel.FK__employee__job_id__1BFD2C07", "jobs").Value = value;
            }
        }
        [BrowsableAttribute(false)]
        [DataMemberAttribute()]
        public EntityReference<jobs> jobsReference
        {
            get
            {
                return ((IEntityWithRelationships)this).RelationshipManager.GetRelatedReference<jobs>("PubsModel.FK__employee__job_id__1BFD2C07", "jobs");
            }
            set
            {
                if ((value != null))
                {
                    ((IEntityWithRelationships)this).RelationshipManager.InitializeRelatedReference<jobs>("PubsModel.FK__employee__job_id__1BFD2C07", "jobs", value);
                }
            }
        }
    
        [XmlIgnoreAttribute()]
        [SoapIgnoreAttribute()]
        [DataMemberAttribute()]
        [EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__employee__pub_id__1ED998B2", "publishers")]
        public publishers publishers
        {
            get
            {
                return ((IEntityWithRelationships)this).RelationshipManager.GetRelatedReference<publishers>("PubsModel.FK__employee__pub_id__1ED998B2", "publishers").Value;
            }
            set
            {
                ((IEntityWithRelationships)this).RelationshipManager.GetRelatedReference<publishers>("PubsModel.FK__employee__pub_id__1ED998B2", "publishers").Value = value;
            }
        }
        [BrowsableAttribute(false)]
        [DataMemberAttribute()]
        public EntityReference<publishers> publishersReference
        {
            get
            {
                return ((IEntityWithRelationships)this).RelationshipManager.GetRelatedReference<publishers>("PubsModel.FK__employee__pub_id__1ED998B2", "publishers");
            }
            set
            {
                if ((value != null))
                {
                    ((IEntityWithRelationships)this).RelationshipManager.InitializeRelatedReference<publishers>("PubsModel.FK__employee__pub_id__1ED998B2", "publishers", value);
                }
            }
        }

        #endregion
    }
    
    [EdmEntityTypeAttribute(NamespaceName="PubsModel", Name="jobs")]
    [Serializable()]
    [DataContractAttribute(IsReference=true)]
    public partial class jobs : EntityObject
    {
        #region Factory Method
    
        /// <summary>
        /// Create a new jobs object.
        /// </summary>
        /// <param name="job_desc">Initial value of the job_desc property.</param>
        /// <param name="job_id">Initial value of the job_id property.</param>
        /// <param name="max_lvl">Initial value of the max_lvl property.</param>
        /// <param name="min_lvl">Initial value of the min_lvl property.</param>
        public static jobs Createjobs(global::System.String job_desc, global::System.Int16 job_id, global::System.Byte max_lvl, global::System.Byte min_lvl)
        {
            jobs jobs = new jobs();
            jobs.job_desc = job_desc;
            jobs.job_id = job_id;
            jobs.max_lvl = max_lvl;
            jobs.min_lvl = min_lvl;
            return jobs;
        }

        #endregion
        #region Primitive Properties
    
        [EdmScalarPropertyAttribute(IsNullable=false)]
        [DataMemberAttribute()]
        public global::System.String job_desc
        {
            get
            {
                return _job_desc;
            }
            set
            {
                this.Onjob_descChanging(value);
                this.ReportPropertyChanging("job_desc");
                _job_desc = StructuralObject.SetValidValue(value, false);
                this.ReportPropertyChanged("job_desc");
                this.Onjob_descChanged();
            }
        }
        private global::System.String _job_desc;
        partial void Onjob_descChanging(global::System.String value);
        partial void Onjob_descChanged();
    
        [EdmScalarPropertyAttribute(EntityKeyProperty=true, IsNullable=false)]
        [DataMemberAttribute()]
        public global::System.Int16 job_id
        {
            get
            {
                return _job_id;
            }
            set
            {
                this.Onjob_idChanging(value);
                this.ReportPropertyChanging("job_id");
                _job_id = StructuralObject.SetValidValue(value);
                this.ReportPropertyChanged("job_id");
                this.Onjob_idChanged();
            }
        }
        private global::System.Int16 _job_id;
        partial void Onjob_idChanging(global::System.Int16 value);
        partial void Onjob_idChanged();
    
        [EdmScalarPropertyAttribute(IsNullable=false)]
        [DataMemberAttribute()]
        public global::System.Byte max_lvl
        {
            get
            {
                return _max_lvl;
            }
            set
            {
                this.Onmax_lvlChanging(value);
                this.ReportPropertyChanging("max_lvl");
                _max_lvl = StructuralObject.SetValidValue(value);
                this.ReportPropertyChanged("max_lvl");
                this.Onmax_lvlChanged();
            }
        }
        private global::System.Byte _max_lvl;
        partial void Onmax_lvlChanging(global::System.Byte value);
        partial void Onmax_lvlChanged();
    
        [EdmScalarPropertyAttribute(IsNullable=false)]
        [DataMemberAttribute()]
        public global::System.Byte min_lvl
        {
            get
            {
                return _min_lvl;
            }
            set
            {
                this.Onmin_lvlChanging(value);
                this.ReportPropertyChanging("min_lvl");
                _min_lvl = StructuralObject.SetValidValue(value);
                this.ReportPropertyChanged("min_lvl");
                this.Onmin_lvlChanged();
            }
        }
        private global::System.Byte _min_lvl;
        partial void Onmin_lvlChanging(global::System.Byte value);
        partial void Onmin_lvlChanged();

        #endregion

        #region Navigation Properties
    
        [XmlIgnoreAttribute()]
        [SoapIgnoreAttribute()]
        [DataMemberAttribute()]
        [EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__employee__job_id__1BFD2C07", "employee")]
        public EntityCollection<employee> employee
        {
            get
            {
                return ((IEntityWithRelationships)this).RelationshipManager.GetRelatedCollection<employee>("PubsModel.FK__employee__job_id__1BFD2C07", "employee");
            }
            set
            {
                if ((value != null))
                {
                    ((IEntityWithRelationships)this).RelationshipManager.InitializeRelatedCollection<employee>("PubsModel.FK__employee__job_id__1BFD2C07", "employee", value);
                }
            }
        }

        #endregion
    }
    
    [EdmEntityTypeAttribute(NamespaceName="PubsModel", Name="pub_info")]
    [Serializable()]
    [DataContractAttribute(IsReference=true)]
    public partial class pub_info : EntityObject
    {
        #region Factory Method
    
        /// <summary>
        /// Create a new pub_info object.
        /// </summary>
        /// <param name="pub_id">Initial value of the pub_id property.</param>
        public static pub_info Createpub_info(global::System.String pub_id)
        {
            pub_info pub_info = new pub_info();
            pub_info.pub_id = pub_id;
            return pub_info;
        }

        #endregion
        #region Primitive Properties
    
        [EdmScalarPropertyAttribute()]
        [DataMemberAttribute()]
        public global::System.Byte[] logo
        {
            get
            {
                return StructuralObject.GetValidValue(_logo);
            }
            set
            {
                this.OnlogoChanging(value);
                this.ReportPropertyChanging("logo");
                _logo = StructuralObject.SetValidValue(value, true);
                this.ReportPropertyChanged("logo");
                this.OnlogoChanged();
            }
        }
        private global::System.Byte[] _logo;
        partial void OnlogoChanging(global::System.Byte[] value);
        partial void OnlogoChanged();
    
        [EdmScalarPropertyAttribute()]
        [DataMemberAttribute()]
        public global::System.String pr_info
        {
            get
            {
                return _pr_info;
            }
            set
            {
                this.Onpr_infoChanging(value);
                this.ReportPropertyChanging("pr_info");
                _pr_info = StructuralObject.SetValidValue(value, true);
                this.ReportPropertyChanged("pr_info");
                this.Onpr_infoChanged();
            }
        }
        private global::System.String _pr_info;
        partial void Onpr_infoChanging(global::System.String value);
        partial void Onpr_infoChanged();
    
        [EdmScalarPropertyAttribute(EntityKeyProperty=true, IsNullable=false)]
        [DataMemberAttribute()]
        public global::System.String pub_id
        {
            get
            {
                return _pub_id;
            }
            set
            {
                this.Onpub_idChanging(value);
                this.ReportPropertyChanging("pub_id");
                _pub_id = StructuralObject.SetValidValue(value, false);
                this.ReportPropertyChanged("pub_id");
                this.Onpub_idChanged();
            }
        }
        private global::System.String _pub_id;
        partial void Onpub_idChanging(global::System.String value);
        partial void Onpub_idChanged();

        #endregion

        #region Navigation Properties
    
        [XmlIgnoreAttribute()]
        [SoapIgnoreAttribute()]
        [DataMemberAttribute()]
        [EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__pub_info__pub_id__173876EA", "publishers")]
        public publishers publishers
        {
            get
            {
                return ((IEntityWithRelationships)this).RelationshipManager.GetRelatedReference<publishers>("PubsModel.FK__pub_info__pub_id__173876EA", "publishers").Value;
            }
            set
            {
                ((IEntityWithRelationships)this).RelationshipManager.GetRelatedReference<publishers>("PubsModel.FK__pub_info__pub_id__173876EA", "publishers").Value = value;
            }
        }
        [BrowsableAttribute(false)]
        [DataMemberAttribute()]
        public EntityReference<publishers> publishersReference
        {
            get
            {
                return ((IEntityWithRelationships)this).RelationshipManager.GetRelatedReference<publishers>("PubsModel.FK__pub_info__pub_id__173876EA", "publishers");
            }
            set
            {
                if ((value != null))
                {
                    ((IEntityWithRelationships)this).RelationshipManager.InitializeRelatedReference<publishers>("PubsModel.FK__pub_info__pub_id__173876EA", "publishers", value);
                }
            }
        }

        #endregion
    }
}
