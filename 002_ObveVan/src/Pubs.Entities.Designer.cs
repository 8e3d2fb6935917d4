namespace ObveVan {
    using System;
    using System.ComponentModel;
    using System.Data.Objects.DataClasses;
    using System.Runtime.Serialization;
    using System.Xml.Serialization;
    
    
    /// <summary>
    /// There are no comments for PubsModel.publishers in the schema.
    /// </summary>
    [EdmEntityTypeAttribute(NamespaceName="PubsModel", Name="publishers")]
    [Serializable()]
    [DataContractAttribute(IsReference=true)]
    public class publishers : EntityObject {
        /// <summary>
        /// Create a new publishers object.
        /// </summary>
        /// <param name="pub_id">Initial value of the pub_id property.</param>
        public static publishers Createpublishers(string pub_id) {
            publishers publishers = new publishers();
            publishers.pub_id = pub_id;
            return publishers;
        }
        /// <summary>
        /// There are no comments for city in the schema.
        /// </summary>
        [EdmScalarPropertyAttribute()]
        [DataMemberAttribute()]
        public string city {
            get {
                return this._city;
            }
            set {
                this.ReportPropertyChanging("city");
                this._city = StructuralObject.SetValidValue(value, true);
                this.ReportPropertyChanged("city");
            }
        }
        private string _city;
        /// <summary>
        /// There are no comments for country in the schema.
        /// </summary>
        [EdmScalarPropertyAttribute()]
        [DataMemberAttribute()]
        public string country {
            get {
                return this._country;
            }
            set {
                this.ReportPropertyChanging("country");
                this._country = StructuralObject.SetValidValue(value, true);
                this.ReportPropertyChanged("country");
            }
        }
        private string _country;
        /// <summary>
        /// There are no comments for pub_id in the schema.
        /// </summary>
        [EdmScalarPropertyAttribute(EntityKeyProperty=true, IsNullable=false)]
        [DataMemberAttribute()]
        public string pub_id {
            get {
                return this._pub_id;
            }
            set {
                this.ReportPropertyChanging("pub_id");
                this._pub_id = StructuralObject.SetValidValue(value, false);
                this.ReportPropertyChanged("pub_id");
            }
        }
        private string _pub_id;
        /// <summary>
        /// There are no comments for pub_name in the schema.
        /// </summary>
        [EdmScalarPropertyAttribute()]
        [DataMemberAttribute()]
        public string pub_name {
            get {
                return this._pub_name;
            }
            set {
                this.ReportPropertyChanging("pub_name");
                this._pub_name = StructuralObject.SetValidValue(value, true);
                this.ReportPropertyChanged("pub_name");
            }
        }
        private string _pub_name;
        /// <summary>
        /// There are no comments for state in the schema.
        /// </summary>
        [EdmScalarPropertyAttribute()]
        [DataMemberAttribute()]
        public string state {
            get {
                return this._state;
            }
            set {
                this.ReportPropertyChanging("state");
                this._state = StructuralObject.SetValidValue(value, true);
                this.ReportPropertyChanged("state");
            }
        }
        private string _state;
        /// <summary>
        /// There are no comments for PubsModel.FK__employee__pub_id__1ED998B2.employee in the schema.
        /// </summary>
        [DataMemberAttribute()]
        [EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__employee__pub_id__1ED998B2", "employee")]
        [XmlIgnoreAttribute()]
        [SoapIgnoreAttribute()]
        public EntityCollection<employee> employee {
            get {
                return ((IEntityWithRelationships)(this)).RelationshipManager.GetRelatedCollection<employee>("PubsModel.FK__employee__pub_id__1ED998B2", "employee");
            }
            set {
                if ((value != null)) {
                    ((IEntityWithRelationships)(this)).RelationshipManager.InitializeRelatedCollection<employee>("PubsModel.FK__employee__pub_id__1ED998B2", "employee", value);
                }
            }
        }
        /// <summary>
        /// There are no comments for PubsModel.FK__pub_info__pub_id__173876EA.pub_info in the schema.
        /// </summary>
        [BrowsableAttribute(false)]
        [DataMemberAttribute()]
        public EntityReference<pub_info> pub_infoReference {
            get {
                return ((IEntityWithRelationships)(this)).RelationshipManager.GetRelatedReference<pub_info>("PubsModel.FK__pub_info__pub_id__173876EA", "pub_info");
            }
            set {
                if ((value != null)) {
                    ((IEntityWithRelationships)(this)).RelationshipManager.InitializeRelatedReference<pub_info>("PubsModel.FK__pub_info__pub_id__173876EA", "pub_info", value);
                }
            }
        }
        /// <summary>
        /// There are no comments for PubsModel.FK__pub_info__pub_id__173876EA.pub_info in the schema.
        /// </summary>
        [XmlIgnoreAttribute()]
        [SoapIgnoreAttribute()]
        [DataMemberAttribute()]
        [EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__pub_info__pub_id__173876EA", "pub_info")]
        public pub_info pub_info {
            get {
                return ((IEntityWithRelationships)(this)).RelationshipManager.GetRelatedReference<pub_info>("PubsModel.FK__pub_info__pub_id__173876EA", "pub_info").Value;
            }
            set {
                ((IEntityWithRelationships)(this)).RelationshipManager.GetRelatedReference<pub_info>("PubsModel.FK__pub_info__pub_id__173876EA", "pub_info").Value = value;
            }
        }
        /// <summary>
        /// There are no comments for PubsModel.FK__titles__pub_id__014935CB.titles in the schema.
        /// </summary>
        [XmlIgnoreAttribute()]
        [SoapIgnoreAttribute()]
        [DataMemberAttribute()]
        [EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__titles__pub_id__014935CB", "titles")]
        public EntityCollection<titles> titles {
            get {
                return ((IEntityWithRelationships)(this)).RelationshipManager.GetRelatedCollection<titles>("PubsModel.FK__titles__pub_id__014935CB", "titles");
            }
            set {
                if ((value != null)) {
                    ((IEntityWithRelationships)(this)).RelationshipManager.InitializeRelatedCollection<titles>("PubsModel.FK__titles__pub_id__014935CB", "titles", value);
                }
            }
        }
    }
    
    /// <summary>
    /// There are no comments for PubsModel.roysched in the schema.
    /// </summary>
    [EdmEntityTypeAttribute(NamespaceName="PubsModel", Name="roysched")]
    [Serializable()]
    [DataContractAttribute(IsReference=true)]
    public class roysched : EntityObject {
        /// <summary>
        /// Create a new roysched object.
        /// </summary>
        /// <param name="title_id">Initial value of the title_id property.</param>
        public static roysched Createroysched(string title_id) {
            roysched roysched = new roysched();
            roysched.title_id = title_id;
            return roysched;
        }
        /// <summary>
        /// There are no comments for hirange in the schema.
        /// </summary>
        [EdmScalarPropertyAttribute()]
        [DataMemberAttribute()]
        public Nullable<int> hirange {
            get {
                return this._hirange;
            }
            set {
                this.ReportPropertyChanging("hirange");
                this._hirange = StructuralObject.SetValidValue(value);
                this.ReportPropertyChanged("hirange");
            }
        }
        private Nullable<int> _hirange;
        /// <summary>
        /// There are no comments for lorange in the schema.
        /// </summary>
        [EdmScalarPropertyAttribute()]
        [DataMemberAttribute()]
        public Nullable<int> lorange {
            get {
                return this._lorange;
            }
            set {
                this.ReportPropertyChanging("lorange");
                this._lorange = StructuralObject.SetValidValue(value);
                this.ReportPropertyChanged("lorange");
            }
        }
        private Nullable<int> _lorange;
        /// <summary>
        /// There are no comments for royalty in the schema.
        /// </summary>
        [EdmScalarPropertyAttribute()]
        [DataMemberAttribute()]
        public Nullable<int> royalty {
            get {
                return this._royalty;
            }
            set {
                this.ReportPropertyChanging("royalty");
                this._royalty = StructuralObject.SetValidValue(value);
                this.ReportPropertyChanged("royalty");
            }
        }
        private Nullable<int> _royalty;
        /// <summary>
        /// There are no comments for title_id in the schema.
        /// </summary>
        [EdmScalarPropertyAttribute(EntityKeyProperty=true, IsNullable=false)]
        [DataMemberAttribute()]
        public string title_id {
            get {
                return this._title_id;
            }
            set {
                this.ReportPropertyChanging("title_id");
                this._title_id = StructuralObject.SetValidValue(value, false);
                this.ReportPropertyChanged("title_id");
            }
        }
        private string _title_id;
        /// <summary>
        /// There are no comments for PubsModel.FK__roysched__title___0DAF0CB0.titles in the schema.
        /// </summary>
        [BrowsableAttribute(false)]
        [DataMemberAttribute()]
        public EntityReference<titles> titlesReference {
            get {
                return ((IEntityWithRelationships)(this)).RelationshipManager.GetRelatedReference<titles>("PubsModel.FK__roysched__title___0DAF0CB0", "titles");
            }
            set {
                if ((value != null)) {
                    ((IEntityWithRelationships)(this)).RelationshipManager.InitializeRelatedReference<titles>("PubsModel.FK__roysched__title___0DAF0CB0", "titles", value);
                }
            }
        }
        /// <summary>
        /// There are no comments for PubsModel.FK__roysched__title___0DAF0CB0.titles in the schema.
        /// </summary>
        [XmlIgnoreAttribute()]
        [SoapIgnoreAttribute()]
        [DataMemberAttribute()]
        [EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__roysched__title___0DAF0CB0", "titles")]
        public titles titles {
            get {
                return ((IEntityWithRelationships)(this)).RelationshipManager.GetRelatedReference<titles>("PubsModel.FK__roysched__title___0DAF0CB0", "titles").Value;
            }
            set {
                ((IEntityWithRelationships)(this)).RelationshipManager.GetRelatedReference<titles>("PubsModel.FK__roysched__title___0DAF0CB0", "titles").Value = value;
            }
        }
    }
    
    /// <summary>
    /// There are no comments for PubsModel.sales in the schema.
    /// </summary>
    [EdmEntityTypeAttribute(NamespaceName="PubsModel", Name="sales")]
    [Serializable()]
    [DataContractAttribute(IsReference=true)]
    public class sales : EntityObject {
        /// <summary>
        /// Create a new sales object.
        /// </summary>
        /// <param name="ord_date">Initial value of the ord_date property.</param>
        /// <param name="ord_num">Initial value of the ord_num property.</param>
        /// <param name="payterms">Initial value of the payterms property.</param>
        /// <param name="qty">Initial value of the qty property.</param>
        /// <param name="stor_id">Initial value of the stor_id property.</param>
        /// <param name="title_id">Initial value of the title_id property.</param>
        public static sales Createsales(System.DateTime ord_date, string ord_num, string payterms, short qty, string stor_id, string title_id) {
            sales sales = new sales();
            sales.ord_date = ord_date;
            sales.ord_num = ord_num;
            sales.payterms = payterms;
            sales.qty = qty;
            sales.stor_id = stor_id;
            sales.title_id = title_id;
            return sales;
        }
        /// <summary>
        /// There are no comments for ord_date in the schema.
        /// </summary>
        [EdmScalarPropertyAttribute(IsNullable=false)]
        [DataMemberAttribute()]
        public System.DateTime ord_date {
            get {
                return this._ord_date;
            }
            set {
                this.ReportPropertyChanging("ord_date");
                this._ord_date = StructuralObject.SetValidValue(value);
                this.ReportPropertyChanged("ord_date");
            }
        }
        private System.DateTime _ord_date;
        /// <summary>
        /// There are no comments for ord_num in the schema.
        /// </summary>
        [EdmScalarPropertyAttribute(EntityKeyProperty=true, IsNullable=false)]
        [DataMemberAttribute()]
        public string ord_num {
            get {
                return this._ord_num;
            }
            set {
                this.ReportPropertyChanging("ord_num");
                this._ord_num = StructuralObject.SetValidValue(value, false);
                this.ReportPropertyChanged("ord_num");
            }
        }
        private string _ord_num;
        /// <summary>
        /// There are no comments for payterms in the schema.
        /// </summary>
        [EdmScalarPropertyAttribute(EntityKeyProperty=false, IsNullable=false)]
        [DataMemberAttribute()]
        public string payterms {
            get {
                return this._payterms;
            }
            set {
                this.ReportPropertyChanging("payterms");
                this._payterms = StructuralObject.SetValidValue(value, false);
                this.ReportPropertyChanged("payterms");
            }
        }
        private string _payterms;
        /// <summary>
        /// There are no comments for qty in the schema.
        /// </summary>
        [EdmScalarPropertyAttribute(IsNullable=false)]
        [DataMemberAttribute()]
        public short qty {
            get {
                return this._qty;
            }
            set {
                this.ReportPropertyChanging("qty");
                this._qty = StructuralObject.SetValidValue(value);
                this.ReportPropertyChanged("qty");
            }
        }
        private short _qty;
        /// <summary>
        /// There are no comments for stor_id in the schema.
        /// </summary>
        [EdmScalarPropertyAttribute(EntityKeyProperty=true, IsNullable=false)]
        [DataMemberAttribute()]
        public string stor_id {
            get {
                return this._stor_id;
            }
            set {
                this.ReportPropertyChanging("stor_id");
                this._stor_id = StructuralObject.SetValidValue(value, false);
                this.ReportPropertyChanged("stor_id");
            }
        }
        private string _stor_id;
        /// <summary>
        /// There are no comments for title_id in the schema.
        /// </summary>
        [EdmScalarPropertyAttribute(EntityKeyProperty=true, IsNullable=false)]
        [DataMemberAttribute()]
        public string title_id {
            get {
                return this._title_id;
            }
            set {
                this.ReportPropertyChanging("title_id");
                this._title_id = StructuralObject.SetValidValue(value, false);
                this.ReportPropertyChanged("title_id");
            }
        }
        private string _title_id;
        /// <summary>
        /// There are no comments for PubsModel.FK__sales__stor_id__0AD2A005.stores in the schema.
        /// </summary>
        [BrowsableAttribute(false)]
        [DataMemberAttribute()]
        public EntityReference<stores> storesReference {
            get {
                return ((IEntityWithRelationships)(this)).RelationshipManager.GetRelatedReference<stores>("PubsModel.FK__sales__stor_id__0AD2A005", "stores");
            }
            set {
                if ((value != null)) {
                    ((IEntityWithRelationships)(this)).RelationshipManager.InitializeRelatedReference<stores>("PubsModel.FK__sales__stor_id__0AD2A005", "stores", value);
                }
            }
        }
        /// <summary>
        /// There are no comments for PubsModel.FK__sales__stor_id__0AD2A005.stores in the schema.
        /// </summary>
        [XmlIgnoreAttribute()]
        [SoapIgnoreAttribute()]
        [DataMemberAttribute()]
        [EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__sales__stor_id__0AD2A005", "stores")]
        public stores stores {
            get {
                return ((IEntityWithRelationships)(this)).RelationshipManager.GetRelatedReference<stores>("PubsModel.FK__sales__stor_id__0AD2A005", "stores").Value;
            }
            set {
                ((IEntityWithRelationships)(this)).RelationshipManager.GetRelatedReference<stores>("PubsModel.FK__sales__stor_id__0AD2A005", "stores").Value = value;
            }
        }
        /// <summary>
        /// There are no comments for PubsModel.FK__sales__title_id__0BC6C43E.titles in the schema.
        /// </summary>
        [BrowsableAttribute(false)]
        [DataMemberAttribute()]
        public EntityReference<titles> titlesReference {
            get {
                return ((IEntityWithRelationships)(this)).RelationshipManager.GetRelatedReference<titles>("PubsModel.FK__sales__title_id__0BC6C43E", "titles");
            }
            set {
                if ((value != null)) {
                    ((IEntityWithRelationships)(this)).RelationshipManager.InitializeRelatedReference<titles>("PubsModel.FK__sales__title_id__0BC6C43E", "titles", value);
                }
            }
        }
        /// <summary>
        /// There are no comments for PubsModel.FK__sales__title_id__0BC6C43E.titles in the schema.
        /// </summary>
        [XmlIgnoreAttribute()]
        [SoapIgnoreAttribute()]
        [DataMemberAttribute()]
        [EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__sales__title_id__0BC6C43E", "titles")]
        public titles titles {
            get {
                return ((IEntityWithRelationships)(this)).RelationshipManager.GetRelatedReference<titles>("PubsModel.FK__sales__title_id__0BC6C43E", "titles").Value;
            }
            set {
                ((IEntityWithRelationships)(this)).RelationshipManager.GetRelatedReference<titles>("PubsModel.FK__sales__title_id__0BC6C43E", "titles").Value = value;
            }
        }
    }
    
    /// <summary>
    /// There are no comments for PubsModel.stores in the schema.
    /// </summary>
    [EdmEntityTypeAttribute(NamespaceName="PubsModel", Name="stores")]
    [Serializable()]
    [DataContractAttribute(IsReference=true)]
    public class stores : EntityObject {
        /// <summary>
        /// Create a new stores object.
        /// </summary>
        /// <param name="stor_id">Initial value of the stor_id property.</param>
        public static stores Createstores(string stor_id) {
            stores stores = new stores();
            stores.stor_id = stor_id;
            return stores;
        }
        /// <summary>
        /// There are no comments for city in the schema.
        /// </summary>
        [EdmScalarPropertyAttribute()]
        [DataMemberAttribute()]
        public string city {
            get {
                return this._city;
            }
            set {
                this.ReportPropertyChanging("city");
                this._city = StructuralObject.SetValidValue(value, true);
                this.ReportPropertyChanged("city");
            }
        }
        private string _city;
        /// <summary>
        /// There are no comments for state in the schema.
        /// </summary>
        [EdmScalarPropertyAttribute()]
        [DataMemberAttribute()]
        public string state {
            get {
                return this._state;
            }
            set {
                this.ReportPropertyChanging("state");
                this._state = StructuralObject.SetValidValue(value, true);
                this.ReportPropertyChanged("state");
            }
        }
        private string _state;
        /// <summary>
        /// There are no comments for stor_address in the schema.
        /// </summary>
        [EdmScalarPropertyAttribute()]
        [DataMemberAttribute()]
        public string stor_address {
            get {
                return this._stor_address;
            }
            set {
                this.ReportPropertyChanging("stor_address");
                this._stor_address = StructuralObject.SetValidValue(value, true);
                this.ReportPropertyChanged("stor_address");
            }
        }
        private string _stor_address;
        /// <summary>
        /// There are no comments for stor_id in the schema.
        /// </summary>
        [EdmScalarPropertyAttribute(EntityKeyProperty=true, IsNullable=false)]
        [DataMemberAttribute()]
        public string stor_id {
            get {
                return this._stor_id;
            }
            set {
                this.ReportPropertyChanging("stor_id");
                this._stor_id = StructuralObject.SetValidValue(value, false);
                this.ReportPropertyChanged("stor_id");
            }
        }
        private string _stor_id;
        /// <summary>
        /// There are no comments for stor_name in the schema.
        /// </summary>
        [EdmScalarPropertyAttribute()]
        [DataMemberAttribute()]
        public string stor_name {
            get {
                return this._stor_name;
            }
            set {
                this.ReportPropertyChanging("stor_name");
                this._stor_name = StructuralObject.SetValidValue(value, true);
                this.ReportPropertyChanged("stor_name");
            }
        }
        private string _stor_name;
        /// <summary>
        /// There are no comments for zip in the schema.
        /// </summary>
        [EdmScalarPropertyAttribute()]
        [DataMemberAttribute()]
        public string zip {
            get {
                return this._zip;
            }
            set {
                this.ReportPropertyChanging("zip");
                this._zip = StructuralObject.SetValidValue(value, true);
                this.ReportPropertyChanged("zip");
            }
        }
        private string _zip;
        /// <summary>
        /// There are no comments for PubsModel.FK__discounts__stor___0F975522.discounts in the schema.
        /// </summary>
        [XmlIgnoreAttribute()]
        [SoapIgnoreAttribute()]
        [DataMemberAttribute()]
        [EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__discounts__stor___0F975522", "discounts")]
        public EntityCollection<discounts> discounts {
            get {
                return ((IEntityWithRelationships)(this)).RelationshipManager.GetRelatedCollection<discounts>("PubsModel.FK__discounts__stor___0F975522", "discounts");
            }
            set {
                if ((value != null)) {
                    ((IEntityWithRelationships)(this)).RelationshipManager.InitializeRelatedCollection<discounts>("PubsModel.FK__discounts__stor___0F975522", "discounts", value);
                }
            }
        }
        /// <summary>
        /// There are no comments for PubsModel.FK__sales__stor_id__0AD2A005.sales in the schema.
        /// </summary>
        [XmlIgnoreAttribute()]
        [SoapIgnoreAttribute()]
        [DataMemberAttribute()]
        [EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__sales__stor_id__0AD2A005", "sales")]
        public EntityCollection<sales> sales {
            get {
                return ((IEntityWithRelationships)(this)).RelationshipManager.GetRelatedCollection<sales>("PubsModel.FK__sales__stor_id__0AD2A005", "sales");
            }
            set {
                if ((value != null)) {
                    ((IEntityWithRelationships)(this)).RelationshipManager.InitializeRelatedCollection<sales>("PubsModel.FK__sales__stor_id__0AD2A005", "sales", value);
                }
            }
        }
    }
    
    /// <summary>
    /// There are no comments for PubsModel.sysdiagrams in the schema.
    /// </summary>
    [EdmEntityTypeAttribute(NamespaceName="PubsModel", Name="sysdiagrams")]
    [Serializable()]
    [DataContractAttribute(IsReference=true)]
    public class sysdiagrams : EntityObject {
        /// <summary>
        /// Create a new sysdiagrams object.
        /// </summary>
        /// <param name="diagram_id">Initial value of the diagram_id property.</param>
        /// <param name="name">Initial value of the name property.</param>
        /// <param name="principal_id">Initial value of the principal_id property.</param>
        public static sysdiagrams Createsysdiagrams(int diagram_id, string name, int principal_id) {
            sysdiagrams sysdiagrams = new sysdiagrams();
            sysdiagrams.diagram_id = diagram_id;
            sysdiagrams.name = name;
            sysdiagrams.principal_id = principal_id;
            return sysdiagrams;
        }
        /// <summary>
        /// There are no comments for definition in the schema.
        /// </summary>
        [EdmScalarPropertyAttribute()]
        [DataMemberAttribute()]
        public byte[] definition {
            get {
                return StructuralObject.GetValidValue(this._definition);
            }
            set {
                this.ReportPropertyChanging("definition");
                this._definition = StructuralObject.SetValidValue(value, true);
                this.ReportPropertyChanged("definition");
            }
        }
        private byte[] _definition;
        /// <summary>
        /// There are no comments for diagram_id in the schema.
        /// </summary>
        [EdmScalarPropertyAttribute(EntityKeyProperty=true, IsNullable=false)]
        [DataMemberAttribute()]
        public int diagram_id {
            get {
                return this._diagram_id;
            }
            set {
                this.ReportPropertyChanging("diagram_id");
                this._diagram_id = StructuralObject.SetValidValue(value);
                this.ReportPropertyChanged("diagram_id");
            }
        }
        private int _diagram_id;
        /// <summary>
        /// There are no comments for name in the schema.
        /// </summary>
        [EdmScalarPropertyAttribute(EntityKeyProperty=false, IsNullable=false)]
        [DataMemberAttribute()]
        public string name {
            get {
                return this._name;
            }
            set {
                this.ReportPropertyChanging("name");
                this._name = StructuralObject.SetValidValue(value, false);
                this.ReportPropertyChanged("name");
            }
        }
        private string _name;
        /// <summary>
        /// There are no comments for principal_id in the schema.
        /// </summary>
        [EdmScalarPropertyAttribute(IsNullable=false)]
        [DataMemberAttribute()]
        public int principal_id {
            get {
                return this._principal_id;
            }
            set {
                this.ReportPropertyChanging("principal_id");
                this._principal_id = StructuralObject.SetValidValue(value);
                this.ReportPropertyChanged("principal_id");
            }
        }
        private int _principal_id;
        /// <summary>
        /// There are no comments for version in the schema.
        /// </summary>
        [EdmScalarPropertyAttribute()]
        [DataMemberAttribute()]
        public Nullable<int> version {
            get {
                return this._version;
            }
            set {
                this.ReportPropertyChanging("version");
                this._version = StructuralObject.SetValidValue(value);
                this.ReportPropertyChanged("version");
            }
        }
        private Nullable<int> _version;
    }
    
    /// <summary>
    /// There are no comments for PubsModel.titleauthor in the schema.
    /// </summary>
    [EdmEntityTypeAttribute(NamespaceName="PubsModel", Name="titleauthor")]
    [Serializable()]
    [DataContractAttribute(IsReference=true)]
    public class titleauthor : EntityObject {
        /// <summary>
        /// Create a new titleauthor object.
        /// </summary>
        /// <param name="au_id">Initial value of the au_id property.</param>
        /// <param name="title_id">Initial value of the title_id property.</param>
        public static titleauthor Createtitleauthor(string au_id, string title_id) {
            titleauthor titleauthor = new titleauthor();
            titleauthor.au_id = au_id;
            titleauthor.title_id = title_id;
            return titleauthor;
        }
        /// <summary>
        /// There are no comments for au_id in the schema.
        /// </summary>
        [EdmScalarPropertyAttribute(EntityKeyProperty=true, IsNullable=false)]
        [DataMemberAttribute()]
        public string au_id {
            get {
                return this._au_id;
            }
            set {
                this.ReportPropertyChanging("au_id");
                this._au_id = StructuralObject.SetValidValue(value, false);
                this.ReportPropertyChanged("au_id");
            }
        }
        private string _au_id;
        /// <summary>
        /// There are no comments for au_ord in the schema.
        /// </summary>
        [EdmScalarPropertyAttribute()]
        [DataMemberAttribute()]
        public Nullable<byte> au_ord {
            get {
                return this._au_ord;
            }
            set {
                this.ReportPropertyChanging("au_ord");
                this._au_ord = StructuralObject.SetValidValue(value);
                this.ReportPropertyChanged("au_ord");
            }
        }
        private Nullable<byte> _au_ord;
        /// <summary>
        /// There are no comments for royaltyper in the schema.
        /// </summary>
        [EdmScalarPropertyAttribute()]
        [DataMemberAttribute()]
        public Nullable<int> royaltyper {
            get {
                return this._royaltyper;
            }
            set {
                this.ReportPropertyChanging("royaltyper");
                this._royaltyper = StructuralObject.SetValidValue(value);
                this.ReportPropertyChanged("royaltyper");
            }
        }
        private Nullable<int> _royaltyper;
        /// <summary>
        /// There are no comments for title_id in the schema.
        /// </summary>
        [EdmScalarPropertyAttribute(EntityKeyProperty=true, IsNullable=false)]
        [DataMemberAttribute()]
        public string title_id {
            get {
                return this._title_id;
            }
            set {
                this.ReportPropertyChanging("title_id");
                this._title_id = StructuralObject.SetValidValue(value, false);
                this.ReportPropertyChanged("title_id");
            }
        }
        private string _title_id;
        /// <summary>
        /// There are no comments for PubsModel.FK__titleauth__au_id__0519C6AF.authors in the schema.
        /// </summary>
        [BrowsableAttribute(false)]
        [DataMemberAttribute()]
        public EntityReference<authors> authorsReference {
            get {
                return ((IEntityWithRelationships)(this)).RelationshipManager.GetRelatedReference<authors>("PubsModel.FK__titleauth__au_id__0519C6AF", "authors");
            }
            set {
                if ((value != null)) {
                    ((IEntityWithRelationships)(this)).RelationshipManager.InitializeRelatedReference<authors>("PubsModel.FK__titleauth__au_id__0519C6AF", "authors", value);
                }
            }
        }
        /// <summary>
        /// There are no comments for PubsModel.FK__titleauth__au_id__0519C6AF.authors in the schema.
        /// </summary>
        [XmlIgnoreAttribute()]
        [SoapIgnoreAttribute()]
        [DataMemberAttribute()]
        [EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__titleauth__au_id__0519C6AF", "authors")]
        public authors authors {
            get {
                return ((IEntityWithRelationships)(this)).RelationshipManager.GetRelatedReference<authors>("PubsModel.FK__titleauth__au_id__0519C6AF", "authors").Value;
            }
            set {
                ((IEntityWithRelationships)(this)).RelationshipManager.GetRelatedReference<authors>("PubsModel.FK__titleauth__au_id__0519C6AF", "authors").Value = value;
            }
        }
        /// <summary>
        /// There are no comments for PubsModel.FK__titleauth__title__060DEAE8.titles in the schema.
        /// </summary>
        [BrowsableAttribute(false)]
        [DataMemberAttribute()]
        public EntityReference<titles> titlesReference {
            get {
                return ((IEntityWithRelationships)(this)).RelationshipManager.GetRelatedReference<titles>("PubsModel.FK__titleauth__title__060DEAE8", "titles");
            }
            set {
                if ((value != null)) {
                    ((IEntityWithRelationships)(this)).RelationshipManager.InitializeRelatedReference<titles>("PubsModel.FK__titleauth__title__060DEAE8", "titles", value);
                }
            }
        }
        /// <summary>
        /// There are no comments for PubsModel.FK__titleauth__title__060DEAE8.titles in the schema.
        /// </summary>
        [XmlIgnoreAttribute()]
        [SoapIgnoreAttribute()]
        [DataMemberAttribute()]
        [EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__titleauth__title__060DEAE8", "titles")]
        public titles titles {
            get {
                return ((IEntityWithRelationships)(this)).RelationshipManager.GetRelatedReference<titles>("PubsModel.FK__titleauth__title__060DEAE8", "titles").Value;
            }
            set {
                ((IEntityWithRelationships)(this)).RelationshipManager.GetRelatedReference<titles>("PubsModel.FK__titleauth__title__060DEAE8", "titles").Value = value;
            }
        }
    }
}
