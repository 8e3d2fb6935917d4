// SQL Server stand-in: stands in for EF's SqlClient provider services (System.Data.SqlClient.SqlProviderServices).
// EF's own SqlClient provider gives the manifest and writes the T-SQL; the commands run on SQLite, rewritten
// where T-SQL and SQLite differ.
using System;
using System.Data.Common;
using System.Data.Common.CommandTrees;
using System.Data.SqlClient;
using System.Text;
using System.Text.RegularExpressions;
using Mono.Data.Sqlite;

namespace SqlClientStandIn
{
    sealed class SqlClientStandInServices : DbProviderServices
    {
        internal static readonly SqlClientStandInServices Instance = new SqlClientStandInServices();
        static readonly DbProviderServices SqlServices = DbProviderServices.GetProviderServices(new SqlConnection());

        protected override string GetDbProviderManifestToken(DbConnection connection)
        {
            return "2005";
        }

        protected override DbProviderManifest GetDbProviderManifest(string manifestToken)
        {
            return SqlServices.GetProviderManifest(manifestToken);
        }

        protected override DbCommandDefinition CreateDbCommandDefinition(DbProviderManifest providerManifest, DbCommandTree commandTree)
        {
            var sqlCommand = SqlServices.CreateCommandDefinition(providerManifest, commandTree).CreateCommand();
            return new Definition(ToSqlite(sqlCommand.CommandText), sqlCommand.Parameters);
        }

        sealed class Definition : DbCommandDefinition
        {
            readonly string text;
            readonly DbParameterCollection parameters;

            internal Definition(string text, DbParameterCollection parameters)
            {
                this.text = text;
                this.parameters = parameters;
            }

            // Query parameters get their values from EF later; DML parameters come with theirs.
            public override DbCommand CreateCommand()
            {
                var command = new SqliteCommand(text);
                foreach (DbParameter p in parameters)
                    command.Parameters.Add(new SqliteParameter(p.ParameterName, p.DbType) { Value = p.Value });
                return command;
            }
        }

        // The T-SQL that EF's SqlClient generator writes, as SQLite takes it.
        internal static string ToSqlite(string sql)
        {
            sql = sql.Replace("[dbo].", "").Replace("scope_identity()", "last_insert_rowid()").Replace("@@ROWCOUNT", "changes()");
            sql = Regex.Replace(sql, @"^insert \[", "insert into [");
            sql = Regex.Replace(sql, @"^delete \[", "delete from [");
            if (sql.StartsWith("insert ")) sql = Regex.Replace(sql, @"\)\s*\nselect ", ")\n;select ");
            sql = DropUnicodePrefixes(sql);
            int top;
            while ((top = sql.IndexOf("SELECT TOP (", StringComparison.Ordinal)) >= 0)
            {
                int open = top + "SELECT TOP ".Length, close = EndOf(sql, open + 1);
                string count = sql.Substring(open + 1, close - open - 1);
                int end = EndOf(sql, close + 1);
                sql = sql.Substring(0, end) + " LIMIT " + count + sql.Substring(end);
                sql = sql.Remove(top + "SELECT ".Length, close + 2 - top - "SELECT ".Length);
            }
            return sql;
        }

        // Index of the ')' closing the level that 'from' is in (or the text's end), skipping string literals.
        static int EndOf(string sql, int from)
        {
            int depth = 0;
            for (int i = from; i < sql.Length; i++)
            {
                char c = sql[i];
                if (c == '\'') i = sql.IndexOf('\'', i + 1); // '' inside a literal reads as two literals: same end
                else if (c == '(') depth++;
                else if (c == ')' && depth-- == 0) return i;
            }
            return sql.Length;
        }

        // N'...' (a T-SQL Unicode literal) becomes '...'; the text inside literals is kept as it is.
        static string DropUnicodePrefixes(string sql)
        {
            var result = new StringBuilder(sql.Length);
            for (int i = 0; i < sql.Length; i++)
            {
                char c = sql[i];
                if (c == 'N' && i + 1 < sql.Length && sql[i + 1] == '\'' && (i == 0 || !(char.IsLetterOrDigit(sql[i - 1]) || sql[i - 1] == '_')))
                    continue;
                result.Append(c);
                if (c == '\'')
                {
                    int end = sql.IndexOf('\'', i + 1);
                    result.Append(sql, i + 1, end - i);
                    i = end;
                }
            }
            return result.ToString();
        }
    }
}
