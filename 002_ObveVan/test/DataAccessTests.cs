/*
 * Runs xUnit tests of PubsEntities. The constructor points the model's configured connection at a
 * database file of its own, and Open builds each new context on that connection. The tests write
 * rows and then read them back through a fresh context, so the checks go to the database rather
 * than to the first context's cache. The remaining tests expect the save of a refused row to
 * throw: a null required value, a change to a saved key, a reference to a missing principal, or a
 * duplicate key.
 */
using System;
using System.Configuration;
using System.Data;
using System.Data.EntityClient;
using System.IO;
using System.Linq;
using ObveVan;
using Xunit;

public class DataAccessTests
{
    // Each test works on a new database file, which the SQL Server stand-in creates from its schema.
    readonly string connection;

    public DataAccessTests()
    {
        // Takes the whole PubsEntities connection string from config, with its metadata and
        // provider, and below replaces only its provider part.
        var builder = new EntityConnectionStringBuilder(ConfigurationManager.ConnectionStrings["PubsEntities"].ConnectionString);
        // A new GUID names each file, so tests never share rows; the file is first made when a
        // context opens it.
        builder.ProviderConnectionString = "Data Source=" + Path.Combine(Path.GetTempPath(), Guid.NewGuid() + ".db");
        connection = builder.ToString();
    }

    PubsEntities Open() { return new PubsEntities(connection); }

    /// <summary>
    /// Saves exactly one row each in publishers, titles, authors, stores, titleauthor, sales and
    /// discounts, and the counts checked in DataAccessJob rely on that. Rows are tied together
    /// through navigation properties rather than key fields, and one SaveChanges writes them all.
    /// </summary>
    void AddBook(PubsEntities db)
    {
        var publisher = publishers.Createpublishers("9901");
        publisher.pub_name = "Quill House";
        var title = titles.Createtitles(new DateTime(2001, 5, 1), "Tidy Tables", "TT1001", "business");
        title.publishers = publisher;
        title.price = 12.5m;
        var author = authors.Createauthors("Ada", "100-00-0001", "Lane", true, "555 000-0001");
        var store = stores.Createstores("7001");
        db.AddTopublishers(publisher);
        db.AddTotitles(title);
        db.AddToauthors(author);
        db.AddTostores(store);
        db.AddTotitleauthor(new titleauthor { authors = author, titles = title, au_ord = 1 });
        db.AddTosales(new sales { ord_num = "A-1", stores = store, titles = title, ord_date = DateTime.Today, payterms = "Net 30", qty = 5 });
        db.AddTodiscounts(new discounts { discount = 5.5m, discounttype = "Volume", stores = store });
        db.SaveChanges();
    }

    [Fact]
    public void DataAccessJob()
    {
        short jobId;
        using (var db = Open())
        {
            AddBook(db);
            var job = jobs.Createjobs("Editor", 0, 100, 10);
            db.AddTojobs(job);
            db.AddToemployee(new employee { emp_id = "PXX00001M", fname = "Mia", lname = "Ode", hire_date = DateTime.Today, jobs = job, publishers = db.publishers.First() });
            db.SaveChanges();
            // The job's key is read after SaveChanges, and the assertion checks that the save gave
            // it a value other than 0.
            jobId = job.job_id;
            Assert.NotEqual(0, jobId);
        }
        using (var db = Open())
        {
            // The expected list follows the order of the sets on the right: pub_info, roysched and
            // sysdiagrams hold 0 rows because nothing adds to them, and every other set holds the
            // one row from AddBook or from the job block above.
            Assert.Equal(new[] { 1, 1, 1, 1, 0, 1, 0, 1, 1, 0, 1, 1 }, new[] { db.authors.Count(), db.discounts.Count(), db.employee.Count(),
                db.jobs.Count(), db.pub_info.Count(), db.publishers.Count(), db.roysched.Count(), db.sales.Count(), db.stores.Count(),
                db.sysdiagrams.Count(), db.titleauthor.Count(), db.titles.Count() });
            var title = db.titles.Include("publishers").Single();
            Assert.Equal("Quill House", title.publishers.pub_name);
            var author = db.authors.Single();
            author.titleauthor.Load();
            Assert.Equal("Tidy Tables", author.titleauthor.Single().titles.title);
            Assert.Equal("Editor", db.employee.Include("jobs").Single().jobs.job_desc);
            Assert.Equal(jobId, db.jobs.Single().job_id);
            // The sales key has three members, and these values are the ones AddBook used: the
            // order number "A-1", the store from Createstores("7001") and the title from
            // Createtitles(..., "TT1001", ...).
            var sale = (sales)db.GetObjectByKey(new EntityKey("PubsEntities.sales",
                new[] { new EntityKeyMember("ord_num", "A-1"), new EntityKeyMember("stor_id", "7001"), new EntityKeyMember("title_id", "TT1001") }));
            sale.qty = 9;
            title.price = 20m;
            // The discount is found by the two values AddBook gave it.
            db.DeleteObject(db.discounts.Single(d => d.discounttype == "Volume" && d.discount == 5.5m));
            db.SaveChanges();
        }
        // A third context confirms that all three changes reached the database: qty 9, price 20
        // and no discount left.
        using (var db = Open())
        {
            Assert.Equal(9, db.sales.Single().qty);
            Assert.Equal(20m, db.titles.Single().price);
            Assert.Empty(db.discounts);
        }
    }

    [Fact]
    public void RequiredPropertyRefusesNull()
    {
        // Createauthors takes the first name first (compare Program's args[2] and AddBook's
        // "Ada"), and passing null throws here with no context opened.
        Assert.Throws<ConstraintException>(() => authors.Createauthors(null, "100-00-0002", "Lane", false, "555"));
    }

    [Fact]
    public void SavedKeyCannotChange()
    {
        using (var db = Open())
        {
            AddBook(db);
            // The author is tracked and already saved, so assigning a new au_id is expected to
            // throw at once, before any save.
            Assert.Throws<InvalidOperationException>(() => db.authors.Single().au_id = "100-00-0009");
        }
    }

    [Fact]
    public void RowWithoutPrincipalIsRefused()
    {
        using (var db = Open())
        {
            var title = titles.Createtitles(DateTime.Today, "Orphan", "OR0001", "misc");
            // No publisher with key "0000" exists, so the database's foreign key check makes
            // SaveChanges fail, and the second context shows that no title row was written.
            title.publishersReference.EntityKey = new EntityKey("PubsEntities.publishers", "pub_id", "0000");
            db.AddTotitles(title);
            Assert.Throws<UpdateException>(() => db.SaveChanges());
        }
        using (var db = Open())
            Assert.Empty(db.titles);
    }

    [Fact]
    public void DuplicateKeyIsRefused()
    {
        using (var db = Open())
        {
            AddBook(db);
            // The new author reuses the au_id of AddBook's author, and the test expects the
            // failure at SaveChanges rather than at AddToauthors.
            db.AddToauthors(authors.Createauthors("Bo", "100-00-0001", "Twin", false, "555"));
            Assert.Throws<UpdateException>(() => db.SaveChanges());
        }
    }
}
