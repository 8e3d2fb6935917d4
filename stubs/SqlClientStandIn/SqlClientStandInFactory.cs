// SQL Server stand-in: stands in for System.Data.SqlClient's provider factory (and so for SQL Server itself).
// Registered in config under the invariant name SqlClientStandIn (Mono keeps its own SqlClient under System.Data.SqlClient); its connections are Mono.Data.Sqlite's.
using System;
using System.Data;
using System.Data.Common;
using System.IO;
using System.Reflection;
using Mono.Data.Sqlite;

namespace SqlClientStandIn
{
    public sealed class SqlClientStandInFactory : DbProviderFactory, IServiceProvider
    {
        public static readonly SqlClientStandInFactory Instance = new SqlClientStandInFactory();
        static readonly object SchemaLock = new object();
        static Assembly[] resourceAssemblies;

        // Mono's System.Data.Entity lacks its schema XSDs and SqlClient's provider manifest; EF 6.1.3's DLLs,
        // beside this one, carry them under the same names. This runs before EF loads any metadata.
        static SqlClientStandInFactory()
        {
            AppDomain.CurrentDomain.ResourceResolve += (sender, e) =>
            {
                if (resourceAssemblies == null)
                {
                    var folder = Path.GetDirectoryName(new Uri(typeof(SqlClientStandInFactory).Assembly.CodeBase).LocalPath);
                    resourceAssemblies = new[] {
                        Assembly.LoadFrom(Path.Combine(folder, "EntityFramework.dll")),
                        Assembly.LoadFrom(Path.Combine(folder, "EntityFramework.SqlServer.dll")) };
                }
                foreach (var assembly in resourceAssemblies)
                    if (Array.IndexOf(assembly.GetManifestResourceNames(), e.Name) >= 0) return assembly;
                return null;
            };
        }

        public override DbConnection CreateConnection()
        {
            // |DataDirectory| (expanded by Mono.Data.Sqlite) may name a folder not made yet, e.g. App_Data.
            var dataDirectory = AppDomain.CurrentDomain.GetData("DataDirectory") as string;
            if (!string.IsNullOrEmpty(dataDirectory)) Directory.CreateDirectory(dataDirectory);
            // Mono.Data.Sqlite fails commands run during a connection's very first open (its StateChange), so
            // each connection is opened once on an in-memory database before EF gives it its connection string.
            var connection = new SqliteConnection("Data Source=:memory:");
            connection.Open();
            connection.Close();
            connection.StateChange += OnStateChange;
            return connection;
        }

        public object GetService(Type serviceType)
        {
            return serviceType == typeof(DbProviderServices) ? SqlClientStandInServices.Instance : null;
        }

        // On each open: foreign keys on (SQLite's are off by default); a new (empty) database gets the pubs schema.
        static void OnStateChange(object sender, StateChangeEventArgs e)
        {
            if (e.CurrentState != ConnectionState.Open) return;
            var connection = (SqliteConnection)sender;
            using (var command = connection.CreateCommand())
            {
                command.CommandText = "pragma foreign_keys = on";
                command.ExecuteNonQuery();
                lock (SchemaLock)
                {
                    command.CommandText = "select count(*) from sqlite_master";
                    if (Convert.ToInt64(command.ExecuteScalar()) != 0) return;
                    using (var reader = new StreamReader(typeof(SqlClientStandInFactory).Assembly.GetManifestResourceStream("pubs.sql")))
                        command.CommandText = reader.ReadToEnd();
                    using (var transaction = connection.BeginTransaction())
                    {
                        command.Transaction = transaction;
                        command.ExecuteNonQuery();
                        transaction.Commit();
                    }
                }
            }
        }
    }
}
