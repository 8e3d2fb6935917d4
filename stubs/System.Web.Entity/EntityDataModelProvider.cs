// Stand-in for the Entity Framework data model provider of ASP.NET Dynamic Data, which Mono lacks
// (Mono's MetaModel.RegisterContext(Type) builds only LINQ to SQL providers). Register with
// model.RegisterContext(new EntityDataModelProvider(GetType(PubsEntities)), configuration).
// Tables are the entity sets; columns are the scalar properties and the navigation properties.
// A reference navigation is a foreign key column whose ForeignKeyNames are property paths
// ("publishers.pub_id"); a collection navigation is a children column.
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data.Metadata.Edm;
using System.Data.Objects;
using System.Data.Objects.DataClasses;
using System.Linq;
using System.Web.DynamicData.ModelProviders;

namespace System.Web.UI.WebControls
{
    public class EntityDataModelProvider : DataModelProvider
    {
        readonly ReadOnlyCollection<TableProvider> tables;

        public EntityDataModelProvider(Type contextType)
        {
            ContextType = contextType;
            var context = (ObjectContext)CreateContext();
            MetadataWorkspace workspace = ((System.Data.EntityClient.EntityConnection)context.Connection).GetMetadataWorkspace();
            EntityContainer container = workspace.GetEntityContainer(context.DefaultContainerName, DataSpace.CSpace);
            var list = new List<EntityTableProvider>();
            foreach (EntitySet set in container.BaseEntitySets.OfType<EntitySet>())
                list.Add(new EntityTableProvider(this, set, contextType.Assembly.GetTypes().First(t => t.Name == set.ElementType.Name && typeof(EntityObject).IsAssignableFrom(t))));
            tables = new ReadOnlyCollection<TableProvider>(list.Cast<TableProvider>().ToList());
            foreach (EntityTableProvider table in list)
                table.AddColumns(workspace, list);
        }

        public override ReadOnlyCollection<TableProvider> Tables { get { return tables; } }

        public override object CreateContext() { return Activator.CreateInstance(ContextType); }
    }

    public class EntityTableProvider : TableProvider
    {
        readonly List<ColumnProvider> columns = new List<ColumnProvider>();
        internal readonly EntitySet Set;

        internal EntityTableProvider(DataModelProvider model, EntitySet set, Type entityType) : base(model)
        {
            Set = set;
            Name = set.Name;
            EntityType = entityType;
        }

        public override ReadOnlyCollection<ColumnProvider> Columns { get { return columns.AsReadOnly(); } }

        public override IQueryable GetQuery(object context)
        {
            return (IQueryable)typeof(ObjectContext).GetMethod("CreateQuery").MakeGenericMethod(EntityType)
                .Invoke(context, new object[] { "[" + Name + "]", new ObjectParameter[0] });
        }

        internal void AddColumns(MetadataWorkspace workspace, List<EntityTableProvider> tables)
        {
            EntityType type = Set.ElementType;
            EntityType store = workspace.GetItems<EntityType>(DataSpace.SSpace).FirstOrDefault(t => t.Name == type.Name);
            foreach (EdmProperty property in type.Properties)
            {
                Facet maxLength, generated;
                EdmMember storeProperty;
                var column = new EntityColumnProvider(this, property.Name);
                column.Set(type.KeyMembers.Contains(property.Name), property.Nullable,
                    property.TypeUsage.Facets.TryGetValue("MaxLength", false, out maxLength) && maxLength.Value is int ? (int)maxLength.Value : 0,
                    store != null && store.Members.TryGetValue(property.Name, false, out storeProperty)
                        && storeProperty.TypeUsage.Facets.TryGetValue("StoreGeneratedPattern", false, out generated)
                        && generated.Value != null && generated.Value.ToString() != "None",
                    null);
                columns.Add(column);
            }
            foreach (NavigationProperty navigation in type.NavigationProperties)
            {
                var column = new EntityColumnProvider(this, navigation.Name);
                var target = tables.First(t => t.Set.ElementType == navigation.ToEndMember.GetEntityType());
                bool reference = navigation.ToEndMember.RelationshipMultiplicity == RelationshipMultiplicity.One
                    || (navigation.ToEndMember.RelationshipMultiplicity == RelationshipMultiplicity.ZeroOrOne
                        && navigation.FromEndMember.RelationshipMultiplicity == RelationshipMultiplicity.Many);
                column.Set(false, navigation.ToEndMember.RelationshipMultiplicity != RelationshipMultiplicity.One, 0, false,
                    new EntityAssociationProvider(column, target, navigation, reference));
                columns.Add(column);
            }
        }
    }

    public class EntityColumnProvider : ColumnProvider
    {
        internal EntityColumnProvider(TableProvider table, string name) : base(table)
        {
            Name = name;
            EntityTypeProperty = table.EntityType.GetProperty(name);
        }

        internal void Set(bool key, bool nullable, int maxLength, bool generated, AssociationProvider association)
        {
            Type type = EntityTypeProperty.PropertyType;
            ColumnType = association != null ? type : System.Nullable.GetUnderlyingType(type) ?? type;
            IsPrimaryKey = key;
            Nullable = nullable;
            MaxLength = maxLength;
            IsGenerated = generated;
            IsSortable = association == null && type != typeof(byte[]);
            Association = association;
        }
    }

    public class EntityAssociationProvider : AssociationProvider
    {
        internal EntityAssociationProvider(ColumnProvider from, EntityTableProvider target, NavigationProperty navigation, bool reference)
        {
            FromColumn = from;
            ToTable = target;
            Direction = reference
                ? (navigation.FromEndMember.RelationshipMultiplicity == RelationshipMultiplicity.Many ? AssociationDirection.ManyToOne : AssociationDirection.OneToOne)
                : AssociationDirection.OneToMany;
            // Property paths: for a reference, through this navigation to the parent's key; for a
            // collection, the paths the children filter on (their navigation back to this table).
            var back = target.Set.ElementType.NavigationProperties.First(n => n.RelationshipType == navigation.RelationshipType);
            var keyOwner = reference ? target.Set.ElementType : (EntityType)navigation.DeclaringType;
            string path = reference ? navigation.Name : back.Name;
            ForeignKeyNames = keyOwner.KeyMembers.Select(k => path + "." + k.Name).ToList().AsReadOnly();
        }
    }
}
