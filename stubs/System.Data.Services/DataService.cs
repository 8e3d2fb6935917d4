// Stand-in for the System.Data.Services server (WCF Data Services), which Mono ships only as a shell.
// DataService<T> is the IHttpHandler itself: it serves the entity sets of the ObjectContext T as plain JSON of their
// scalar properties, under the rights that the service class's InitializeService grants.
using System.Collections;
using System.Collections.Generic;
using System.Data.Metadata.Edm;
using System.Data.Objects;
using System.Data.Objects.DataClasses;
using System.Globalization;
using System.Linq;
using System.Reflection;
using System.Text.RegularExpressions;
using System.Web;
using System.Web.Script.Serialization;

namespace System.Data.Services
{
    [Flags]
    public enum EntitySetRights { None = 0, ReadSingle = 1, ReadMultiple = 2, AllRead = 3, WriteAppend = 4, WriteReplace = 8, WriteDelete = 16, WriteMerge = 32, AllWrite = 60, All = 63 }

    public interface IDataServiceConfiguration
    {
        void SetEntitySetAccessRule(string name, EntitySetRights rights);
    }

    class DataServiceConfiguration : IDataServiceConfiguration
    {
        readonly Dictionary<string, EntitySetRights> rules = new Dictionary<string, EntitySetRights>();

        /// <summary>
        /// Any name is stored, including one that the context has no entity set for; WCF Data
        /// Services instead throws ArgumentException for a name that is neither "*" nor an entity
        /// set.
        /// </summary>
        public void SetEntitySetAccessRule(string name, EntitySetRights rights) => rules[name] = rights;

        public EntitySetRights RightsOf(string set) =>
            rules.TryGetValue(set, out var rights) || rules.TryGetValue("*", out rights) ? rights : EntitySetRights.None;
    }

    public class DataService<T> : IHttpHandler where T : ObjectContext, new()
    {
        static readonly Dictionary<Type, DataServiceConfiguration> configurations = new Dictionary<Type, DataServiceConfiguration>();
        static readonly Regex segment = new Regex(@"^/?([^/(]*)(?:\((.*)\))?/?$");
        static readonly Regex keyPart = new Regex(@"\G(?:(\w+)=)?('(?:[^']|'')*'|[^,']+)(?:,|$)");
        static readonly JavaScriptSerializer json = new JavaScriptSerializer();

        public bool IsReusable => false;

        DataServiceConfiguration Configuration
        {
            get
            {
                lock (configurations)
                {
                    if (!configurations.TryGetValue(GetType(), out var configuration))
                    {
                        configuration = new DataServiceConfiguration();
                        GetType().GetMethod("InitializeService", BindingFlags.Public | BindingFlags.Static)?.Invoke(null, new object[] { configuration });
                        configurations[GetType()] = configuration;
                    }
                    return configuration;
                }
            }
        }

        public void ProcessRequest(HttpContext httpContext)
        {
            var request = httpContext.Request;
            var response = httpContext.Response;
            var rules = Configuration;
            using (var context = new T())
            {
                var container = context.MetadataWorkspace.GetEntityContainer(context.DefaultContainerName, DataSpace.CSpace);
                var match = segment.Match(request.PathInfo);
                if (match.Success && match.Groups[1].Value == "" && !match.Groups[2].Success && request.HttpMethod == "GET")
                {
                    Reply(response, 200, container.BaseEntitySets.OfType<EntitySet>().Select(s => s.Name));
                    return;
                }
                var set = match.Success ? container.BaseEntitySets.OfType<EntitySet>().FirstOrDefault(s => s.Name == match.Groups[1].Value) : null;
                if (set == null)
                {
                    Reply(response, 404, "Resource not found: " + request.PathInfo);
                    return;
                }
                bool byKey = match.Groups[2].Success;
                EntitySetRights needed;
                switch (request.HttpMethod)
                {
                    case "GET": needed = byKey ? EntitySetRights.ReadSingle : EntitySetRights.ReadMultiple; break;
                    case "POST" when !byKey: needed = EntitySetRights.WriteAppend; break;
                    // PUT goes through the same Apply as MERGE, so properties missing from the
                    // body keep their old values; in WCF Data Services a PUT replaces the entity
                    // and resets those properties to their defaults.
                    case "PUT" when byKey: needed = EntitySetRights.WriteReplace; break;
                    case "MERGE" when byKey: needed = EntitySetRights.WriteMerge; break;
                    case "DELETE" when byKey: needed = EntitySetRights.WriteDelete; break;
                    default: Reply(response, 405, request.HttpMethod + " is not allowed here"); return;
                }
                if ((rules.RightsOf(set.Name) & needed) != needed)
                {
                    Reply(response, 403, "Forbidden: " + needed + " on " + set.Name);
                    return;
                }

                var workspace = context.MetadataWorkspace;
                workspace.LoadFromAssembly(typeof(T).Assembly);
                var clrType = ((ObjectItemCollection)workspace.GetItemCollection(DataSpace.OSpace)).GetClrType(workspace.GetObjectSpaceType(set.ElementType));
                if (!byKey)
                {
                    // Query options such as $filter, $orderby, $top and $expand are not read, so
                    // every row of the set is returned; WCF Data Services applies them.
                    if (request.HttpMethod == "GET")
                    {
                        var query = (IEnumerable)typeof(ObjectContext).GetMethod("CreateQuery").MakeGenericMethod(clrType)
                            .Invoke(context, new object[] { "[" + set.Name + "]", new ObjectParameter[0] });
                        Reply(response, 200, query.Cast<object>().Select(e => Values(set, e)).ToList());
                        return;
                    }
                    var created = Activator.CreateInstance(clrType);
                    if (!Apply(response, request, container, set, created, true)) return;
                    context.AddObject(set.Name, created);
                    context.SaveChanges();
                    Reply(response, 201, Values(set, created));
                    return;
                }

                EntityKey key;
                try
                {
                    key = KeyOf(container, set, match.Groups[2].Value);
                }
                catch (Exception)
                {
                    Reply(response, 400, "Bad key: " + match.Groups[2].Value);
                    return;
                }
                if (!context.TryGetObjectByKey(key, out var entity))
                {
                    Reply(response, 404, "Resource not found: " + request.PathInfo);
                    return;
                }
                if (request.HttpMethod == "GET")
                {
                    Reply(response, 200, Values(set, entity));
                    return;
                }
                if (request.HttpMethod == "DELETE")
                    context.DeleteObject(entity);
                else if (!Apply(response, request, container, set, entity, false))
                    return;
                context.SaveChanges();
                response.StatusCode = 204;
            }
        }

        // The key in the URL: one value, or name=value pairs; strings in single quotes ('' for a quote).
        static EntityKey KeyOf(EntityContainer container, EntitySet set, string text)
        {
            var members = set.ElementType.KeyMembers;
            var values = new List<KeyValuePair<string, object>>();
            int end = 0;
            foreach (Match part in keyPart.Matches(text))
            {
                var member = part.Groups[1].Success ? members[part.Groups[1].Value] : members.Count == 1 ? members[0] : null;
                var literal = part.Groups[2].Value;
                if (literal.StartsWith("'")) literal = literal.Substring(1, literal.Length - 2).Replace("''", "'");
                var type = ((PrimitiveType)member.TypeUsage.EdmType).ClrEquivalentType;
                values.Add(new KeyValuePair<string, object>(member.Name, Convert.ChangeType(literal, type, CultureInfo.InvariantCulture)));
                end = part.Index + part.Length;
            }
            if (end != text.Length || values.Count != members.Count || values.Select(v => v.Key).Distinct().Count() != members.Count)
                throw new FormatException();
            return new EntityKey(container.Name + "." + set.Name, values);
        }

        static Dictionary<string, object> Values(EntitySet set, object entity) =>
            set.ElementType.Properties.ToDictionary(p => p.Name, p =>
            {
                var value = entity.GetType().GetProperty(p.Name).GetValue(entity, null);
                return value is byte[] bytes ? Convert.ToBase64String(bytes) : value;
            });

        // Sets the scalar properties the JSON body names (binary values in base64; keys only on a new entity) and the
        // references it binds ("jobs": {"__metadata": {"uri": "jobs(1)"}}). A new entity also gets the references that
        // its own key values determine (referential constraints, e.g. sales -> stores).
        static bool Apply(HttpResponse response, HttpRequest request, EntityContainer container, EntitySet set, object entity, bool isNew)
        {
            try
            {
                string body;
                using (var reader = new IO.StreamReader(request.InputStream))
                    body = reader.ReadToEnd();
                var type = set.ElementType;
                foreach (var pair in (Dictionary<string, object>)json.DeserializeObject(body))
                {
                    if (type.NavigationProperties.TryGetValue(pair.Key, false, out var navigation))
                    {
                        var uri = (string)((Dictionary<string, object>)((Dictionary<string, object>)pair.Value)["__metadata"])["uri"];
                        var target = segment.Match(uri.Substring(uri.LastIndexOf('/') + 1));
                        Reference(entity, navigation).EntityKey = KeyOf(container, PrincipalSet(container, navigation), target.Groups[2].Value);
                        continue;
                    }
                    var member = type.Properties[pair.Key];
                    if (!isNew && type.KeyMembers.Contains(member.Name)) continue;
                    var property = entity.GetType().GetProperty(member.Name);
                    var value = pair.Value is string text && property.PropertyType == typeof(byte[])
                        ? Convert.FromBase64String(text)
                        : json.ConvertToType(pair.Value, property.PropertyType);
                    property.SetValue(entity, value, null);
                }
                foreach (var navigation in isNew ? type.NavigationProperties : Enumerable.Empty<NavigationProperty>())
                {
                    var constraint = ((AssociationType)navigation.RelationshipType).ReferentialConstraints.FirstOrDefault(c => c.ToRole == navigation.FromEndMember);
                    if (constraint == null || Reference(entity, navigation).EntityKey != null) continue;
                    var values = constraint.FromProperties.Select((p, i) => new KeyValuePair<string, object>(p.Name,
                        entity.GetType().GetProperty(constraint.ToProperties[i].Name).GetValue(entity, null)));
                    Reference(entity, navigation).EntityKey = new EntityKey(container.Name + "." + PrincipalSet(container, navigation).Name, values);
                }
                return true;
            }
            catch (Exception e)
            {
                Reply(response, 400, "Bad request body: " + (e.InnerException ?? e).Message);
                return false;
            }
        }

        static EntityReference Reference(object entity, NavigationProperty navigation) =>
            (EntityReference)((IEntityWithRelationships)entity).RelationshipManager.GetRelatedEnd(navigation.RelationshipType.FullName, navigation.ToEndMember.Name);

        static EntitySet PrincipalSet(EntityContainer container, NavigationProperty navigation) =>
            container.BaseEntitySets.OfType<AssociationSet>().First(a => a.ElementType == navigation.RelationshipType).AssociationSetEnds[navigation.ToEndMember.Name].EntitySet;

        static void Reply(HttpResponse response, int status, object content)
        {
            response.StatusCode = status;
            response.ContentType = "application/json";
            response.Write(json.Serialize(content));
        }
    }
}
