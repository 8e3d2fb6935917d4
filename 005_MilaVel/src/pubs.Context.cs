/*
 * Gives the program an Entity Framework object context over the PubsModel entity sets. Each
 * constructor passes the base class a connection source and the default container name, which lets
 * the unqualified set names below resolve. Every query property builds its ObjectQuery on first
 * read and keeps it in a private field for the life of the context, so repeated reads share one
 * query object. The AddTo methods register new entities under the matching set name, and they
 * reach the database only when the context later saves changes.
 */
namespace MilaVel
{
    using System.Data.Objects;
    using System.Data.EntityClient;
    
    public class PubsEntities : ObjectContext
    {
        /// <summary>
        /// Each backing field stays null until its property is first read; after that it holds the
        /// cached query, and this class never resets it.
        /// </summary>
        private ObjectQuery<authors> _authors;
        private ObjectQuery<discounts> _discounts;
        private ObjectQuery<employee> _employee;
        private ObjectQuery<jobs> _jobs;
        private ObjectQuery<pub_info> _pub_info;
        private ObjectQuery<publishers> _publishers;
        private ObjectQuery<roysched> _roysched;
        private ObjectQuery<sales> _sales;
        private ObjectQuery<stores> _stores;
        private ObjectQuery<sysdiagrams> _sysdiagrams;
        private ObjectQuery<titleauthor> _titleauthor;
        private ObjectQuery<titles> _titles;
    
        /// <summary>
        /// Uses the connection string stored under the name PubsEntities in the application
        /// configuration.
        /// </summary>
        public PubsEntities()
            : base("name=PubsEntities", "PubsEntities")
        {
        }
    
        /// <summary>
        /// Takes a caller-supplied entity connection string in place of the configured one; the
        /// container name stays fixed.
        /// </summary>
        public PubsEntities(string connectionString)
            : base(connectionString, "PubsEntities")
        {
        }
    
        /// <summary>
        /// Uses an EntityConnection the caller has already built, so the caller chooses the
        /// metadata and the store connection.
        /// </summary>
        public PubsEntities(EntityConnection connection)
            : base(connection, "PubsEntities")
        {
        }

        /// <summary>
        /// Exposes the authors entity set as a composable query; nothing runs against the store
        /// until the query is enumerated or executed.
        /// </summary>
        public ObjectQuery<authors> authors
        {
            get
            {
                // This null test makes creation lazy: the first read pays for CreateQuery, and
                // later reads return the stored instance.
                if ((this._authors == null))
                {
                    // The bracketed text is an Entity SQL expression naming the entity set; it
                    // resolves because the constructors set PubsEntities as the default container.
                    this._authors = base.CreateQuery<authors>("[authors]");
                }
                return this._authors;
            }
        }

        public ObjectQuery<discounts> discounts
        {
            get
            {
                if ((this._discounts == null))
                {
                    this._discounts = base.CreateQuery<discounts>("[discounts]");
                }
                return this._discounts;
            }
        }

        public ObjectQuery<employee> employee
        {
            get
            {
                if ((this._employee == null))
                {
                    this._employee = base.CreateQuery<employee>("[employee]");
                }
                return this._employee;
            }
        }

        public ObjectQuery<jobs> jobs
        {
            get
            {
                if ((this._jobs == null))
                {
                    this._jobs = base.CreateQuery<jobs>("[jobs]");
                }
                return this._jobs;
            }
        }

        public ObjectQuery<pub_info> pub_info
        {
            get
            {
                if ((this._pub_info == null))
                {
                    this._pub_info = base.CreateQuery<pub_info>("[pub_info]");
                }
                return this._pub_info;
            }
        }

        public ObjectQuery<publishers> publishers
        {
            get
            {
                if ((this._publishers == null))
                {
                    this._publishers = base.CreateQuery<publishers>("[publishers]");
                }
                return this._publishers;
            }
        }

        public ObjectQuery<roysched> roysched
        {
            get
            {
                if ((this._roysched == null))
                {
                    this._roysched = base.CreateQuery<roysched>("[roysched]");
                }
                return this._roysched;
            }
        }

        public ObjectQuery<sales> sales
        {
            get
            {
                if ((this._sales == null))
                {
                    this._sales = base.CreateQuery<sales>("[sales]");
                }
                return this._sales;
            }
        }

        public ObjectQuery<stores> stores
        {
            get
            {
                if ((this._stores == null))
                {
                    this._stores = base.CreateQuery<stores>("[stores]");
                }
                return this._stores;
            }
        }

        public ObjectQuery<sysdiagrams> sysdiagrams
        {
            get
            {
                if ((this._sysdiagrams == null))
                {
                    this._sysdiagrams = base.CreateQuery<sysdiagrams>("[sysdiagrams]");
                }
                return this._sysdiagrams;
            }
        }

        public ObjectQuery<titleauthor> titleauthor
        {
            get
            {
                if ((this._titleauthor == null))
                {
                    this._titleauthor = base.CreateQuery<titleauthor>("[titleauthor]");
                }
                return this._titleauthor;
            }
        }

        /// <summary>
        /// Follows the same lazy pattern as authors; the set name in the string must match the
        /// entity set in the model.
        /// </summary>
        public ObjectQuery<titles> titles
        {
            get
            {
                if ((this._titles == null))
                {
                    this._titles = base.CreateQuery<titles>("[titles]");
                }
                return this._titles;
            }
        }
        /// <summary>
        /// Adds the entity to the authors set in the Added state, so the next save inserts it; the
        /// string names the set, not the type.
        /// </summary>
        public void AddToauthors(authors authors)
        {
            base.AddObject("authors", authors);
        }
        public void AddTodiscounts(discounts discounts)
        {
            base.AddObject("discounts", discounts);
        }
        public void AddToemployee(employee employee)
        {
            base.AddObject("employee", employee);
        }
        public void AddTojobs(jobs jobs)
        {
            base.AddObject("jobs", jobs);
        }
        public void AddTopub_info(pub_info pub_info)
        {
            base.AddObject("pub_info", pub_info);
        }
        public void AddTopublishers(publishers publishers)
        {
            base.AddObject("publishers", publishers);
        }
        public void AddToroysched(roysched roysched)
        {
            base.AddObject("roysched", roysched);
        }
        public void AddTosales(sales sales)
        {
            base.AddObject("sales", sales);
        }
        public void AddTostores(stores stores)
        {
            base.AddObject("stores", stores);
        }
        public void AddTosysdiagrams(sysdiagrams sysdiagrams)
        {
            base.AddObject("sysdiagrams", sysdiagrams);
        }
        public void AddTotitleauthor(titleauthor titleauthor)
        {
            base.AddObject("titleauthor", titleauthor);
        }
        /// <summary>
        /// Like the other AddTo methods, this only tracks the titles object in memory; a later save
        /// on this context is what writes it.
        /// </summary>
        public void AddTotitles(titles titles)
        {
            base.AddObject("titles", titles);
        }
    }
}
