/*
 * Keeps at most one open connection per provider (SQL Server, Oracle, OLE DB) and one current
 * transaction for each, all built from the same connection string. Each Get...Connection call
 * opens its connection on first use and returns the cached one afterwards. Begin...Transaction
 * goes through that call, and Commit or Rollback then clear the stored transaction.
 * CloseConnection closes whichever connections were opened.
 */
using System.Configuration;
using System.Data.SqlClient;
using System.Data.OleDb;
using System.Data.OracleClient;

namespace IxlaZo.Sql
{
	public class DatabaseManager
	{
		public const string DB_CONNECT_STRING = "DbConnectString";

		private OleDbConnection oleDbConnection = null;
		private OleDbTransaction oleDbTran = null;
		private bool oleDbConnectionCreated = false;

		private SqlConnection sqlConnection = null;
		private SqlTransaction sqlTran = null;
		private bool sqlConnectionCreated = false;

		private OracleConnection oracleConnection = null;
		private OracleTransaction oracleTran = null;
		private bool oracleConnectionCreated = false;

		/// <summary>
		/// Comes from the constructor, or is read once from the app settings key DB_CONNECT_STRING
		/// when first needed.
		/// </summary>
		private string dbConnectionString;

		public DatabaseManager()
		{
		}

		public DatabaseManager(string dbConnectString)
		{
			dbConnectionString = dbConnectString;
		}

		private string GetDbConnectionString()
		{
			if (dbConnectionString == null)
			{
				dbConnectionString = ConfigurationSettings.AppSettings.Get(DB_CONNECT_STRING);
			}

			return dbConnectionString;
		}

		public SqlConnection GetSqlConnection()
		{
			if (!sqlConnectionCreated)
			{
				// If Open throws, the flag stays false and the next call builds a new connection.
				sqlConnection = new SqlConnection(this.GetDbConnectionString());
				sqlConnection.Open();

				sqlConnectionCreated = true;
			}

			return sqlConnection;
		}

		public OracleConnection GetOracleConnection()
		{
			if (!oracleConnectionCreated)
			{
				oracleConnection = new OracleConnection(this.GetDbConnectionString());
				oracleConnection.Open();

				oracleConnectionCreated = true;
			}

			return oracleConnection;
		}

		public OleDbConnection GetOleDbConnection()
		{
			if (!oleDbConnectionCreated)
			{
				oleDbConnection = new OleDbConnection(this.GetDbConnectionString());
				oleDbConnection.Open();

				oleDbConnectionCreated = true;
			}

			return oleDbConnection;
		}

		/// <summary>
		/// Closes only the providers whose Get method has succeeded.
		/// </summary>
		public void CloseConnection()
		{
			if (sqlConnectionCreated)
			{
				sqlConnection.Close();
			}

			if (oracleConnectionCreated)
			{
				oracleConnection.Close();
			}

			if (oleDbConnectionCreated)
			{
				oleDbConnection.Close();
			}
		}

		public SqlTransaction BeginSqlTransaction()
		{
			// Replaces any stored transaction without ending it.
			sqlTran = GetSqlConnection().BeginTransaction();

			return sqlTran;
		}

		public void CommitSqlTransaction()
		{
			// Requires a prior Begin or an assigned CurrentSqlTransaction; with none stored, this
			// call throws NullReferenceException.
			sqlTran.Commit();
			sqlTran = null;
		}

		public void RollbackSqlTransaction()
		{
			sqlTran.Rollback();
			sqlTran = null;
		}

		public SqlTransaction CurrentSqlTransaction
		{
			get
			{
				return sqlTran;
			}
			set
			{
				// Lets callers attach a transaction begun elsewhere, so Commit and Rollback act on
				// it.
				sqlTran = value;
			}
		}

		/// <summary>
		/// Oracle and OLE DB transactions follow the same rules as the SQL Server methods above.
		/// </summary>
		public OracleTransaction BeginOracleTransaction()
		{
			oracleTran = GetOracleConnection().BeginTransaction();

			return oracleTran;
		}

		public void CommitOracleTransaction()
		{
			oracleTran.Commit();
			oracleTran = null;
		}

		public void RollbackOracleTransaction()
		{
			oracleTran.Rollback();
			oracleTran = null;
		}

		public OracleTransaction CurrentOracleTransaction
		{
			get
			{
				return oracleTran;
			}
			set
			{
				oracleTran = value;
			}
		}

		public OleDbTransaction BeginOleDbTransaction()
		{
			oleDbTran = GetOleDbConnection().BeginTransaction();

			return oleDbTran;
		}

		public void CommitOleDbTransaction()
		{
			oleDbTran.Commit();
			oleDbTran = null;
		}

		public void RollbackOleDbTransaction()
		{
			oleDbTran.Rollback();
			oleDbTran = null;
		}

		public OleDbTransaction CurrentOleDbTransaction
		{
			get
			{
				return oleDbTran;
			}
			set
			{
				oleDbTran = value;
			}
		}

	}
}
