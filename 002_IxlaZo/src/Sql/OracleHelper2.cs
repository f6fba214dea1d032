using System;
using System.Data;
using System.Data.OracleClient;

namespace IxlaZo.Sql
{
	/// <summary>
	/// The OracleHelper2 provides convenient methods for converting between database columns and
	/// nullable value types.  For example, a nullable int in the DB uses DBNull to stand for null.
	/// But, a nullable int in C# uses the  Int32? value type.  The following methods facilitate
	/// conversions both ways.
	/// </summary>
	public class OracleHelper2 : OracleHelper
	{
		/// <summary>
		/// Call this method to make the parameter <i>val</i> be non-null whenever the reader's columnName column
		/// is non-null.
		/// </summary>
		public static Int16? GetNullableOfInt16FromDbCol(OracleDataReader reader, string columnName)
		{
			// GetOrdinal throws if the reader has no column with this name, so a misspelled name
			// fails here rather than returning null. The reader must already be positioned on a
			// row.
			int colIndex = reader.GetOrdinal(columnName);
			// A database NULL becomes a C# null. The typed getter would throw on it, and it also
			// throws if the column's type does not convert to the target type.
			if(!reader.IsDBNull(colIndex))
			{
				return reader.GetInt16(colIndex);
			}
			else
			{
				return null;
			}
		}

		/// <summary>
		/// Adds the nullable Int16 to the OracleCommand.  The Parameter's value will be DBNull if the nullable
		/// val is null.  Otherwise, the .Value property is used.  So, default Int16 values can be passed rather
		/// then DBNull.
		/// </summary>
		public static void AddNullableOfInt16ToCommand(OracleCommand oracleCommand, string paramName, Int16? val)
		{
			// Null is sent as DBNull.Value, the ADO.NET marker for SQL NULL. A value of 0 is sent
			// as 0, not as NULL.
			if(!val.HasValue)
			{
				oracleCommand.Parameters.AddWithValue(paramName, DBNull.Value);
			}
			else
			{
				oracleCommand.Parameters.AddWithValue(paramName, val.Value);
			}
		}
		
		/// <summary>
		/// Call this method to make the parameter <i>val</i> be non-null whenever the reader's columnName column
		/// is non-null.
		/// </summary>
		public static Int32? GetNullableOfInt32FromDbCol(OracleDataReader reader, string columnName)
		{
			// Same rules as the Int16 reader: an unknown column name throws, and NULL is returned
			// as null.
			int colIndex = reader.GetOrdinal(columnName);
			if(!reader.IsDBNull(colIndex))
			{
				return reader.GetInt32(colIndex);
			}
			else
			{
				return null;
			}
		}

		/// <summary>
		/// Adds the nullable Int32 to the OracleCommand.  The Parameter's value will be DBNull if the nullable
		/// val is null.  Otherwise, the .Value property is used.  So, default Int32 values can be passed rather
		/// then DBNull.
		/// </summary>
		public static void AddNullableOfInt32ToCommand(OracleCommand oracleCommand, string paramName, Int32? val)
		{
			// Null is sent as DBNull.Value. Zero stays zero.
			if(!val.HasValue)
			{
				oracleCommand.Parameters.AddWithValue(paramName, DBNull.Value);
			}
			else
			{
				oracleCommand.Parameters.AddWithValue(paramName, val.Value);
			}
		}

		/// <summary>
		/// Call this method to make the parameter <i>val</i> be non-null whenever the reader's columnName column
		/// is non-null.
		/// </summary>
		public static Int64? GetNullableOfInt64FromDbCol(OracleDataReader reader, string columnName)
		{
			// Same rules as the Int16 reader: an unknown column name throws, and NULL is returned
			// as null.
			int colIndex = reader.GetOrdinal(columnName);
			if(!reader.IsDBNull(colIndex))
			{
				return reader.GetInt64(colIndex);
			}
			else
			{
				return null;
			}
		}

		/// <summary>
		/// Adds the nullable Int64 to the OracleCommand.  The Parameter's value will be DBNull if the nullable
		/// val is null.  Otherwise, the .Value property is used.  So, default Int64 values can be passed rather
		/// then DBNull.
		/// </summary>
		public static void AddNullableOfInt64ToCommand(OracleCommand oracleCommand, string paramName, Int64? val)
		{
			// Null is sent as DBNull.Value. Zero stays zero.
			if(!val.HasValue)
			{
				oracleCommand.Parameters.AddWithValue(paramName, DBNull.Value);
			}
			else
			{
				oracleCommand.Parameters.AddWithValue(paramName, val.Value);
			}
		}

		/// <summary>
		/// Call this method to make the parameter <i>val</i> be non-null whenever the reader's columnName column
		/// is non-null.
		/// </summary>
		public static DateTime? GetNullableOfDateTimeFromDbCol(OracleDataReader reader, string columnName)
		{
			// An unknown column name throws. A NULL date comes back as null, not
			// DateTime.MinValue.
			int colIndex = reader.GetOrdinal(columnName);
			if(!reader.IsDBNull(colIndex))
			{
				return reader.GetDateTime(colIndex);
			}
			else
			{
				return null;
			}
		}

		/// <summary>
		/// Adds the nullable DateTime to the OracleCommand.  The Parameter's value will be DBNull if the nullable
		/// val is null.  Otherwise, the .Value property is used.  So, default DateTime values can be passed rather
		/// then DBNull.
		/// </summary>
		public static void AddNullableOfDateTimeToCommand(OracleCommand oracleCommand, string paramName, DateTime? val)
		{
			// Null is sent as DBNull.Value. DateTime.MinValue is sent as a real date, not as NULL.
			if(!val.HasValue)
			{
				oracleCommand.Parameters.AddWithValue(paramName, DBNull.Value);
			}
			else
			{
				oracleCommand.Parameters.AddWithValue(paramName, val.Value);
			}
		}

		/// <summary>
		/// Call this method to make the parameter <i>val</i> be non-null whenever the reader's columnName column
		/// is non-null.
		/// </summary>
		public static double? GetNullableOfDoubleFromDbCol(OracleDataReader reader, string columnName)
		{
			// An unknown column name throws, and NULL is returned as null.
			int colIndex = reader.GetOrdinal(columnName);
			if(!reader.IsDBNull(colIndex))
			{
				return reader.GetDouble(colIndex);
			}
			else
			{
				return null;
			}
		}

		/// <summary>
		/// Adds the nullable double to the OracleCommand.  The Parameter's value will be DBNull if the nullable
		/// val is null.  Otherwise, the .Value property is used.  So, default double values can be passed rather
		/// then DBNull.
		/// </summary>
		public static void AddNullableOfDoubleToCommand(OracleCommand oracleCommand, string paramName, double? val)
		{
			// Null is sent as DBNull.Value. 0.0 stays 0.0.
			if(!val.HasValue)
			{
				oracleCommand.Parameters.AddWithValue(paramName, DBNull.Value);
			}
			else
			{
				oracleCommand.Parameters.AddWithValue(paramName, val.Value);
			}
		}

		/// <summary>
		/// Call this method to make the parameter <i>val</i> be non-null whenever the reader's columnName column
		/// is non-null.
		/// </summary>
		public static decimal? GetNullableOfDecimalFromDbCol(OracleDataReader reader, string columnName)
		{
			// An unknown column name throws, and NULL is returned as null.
			int colIndex = reader.GetOrdinal(columnName);
			if(!reader.IsDBNull(colIndex))
			{
				return reader.GetDecimal(colIndex);
			}
			else
			{
				return null;
			}
		}

		/// <summary>
		/// Adds the nullable decimal to the OracleCommand.  The Parameter's value will be DBNull if the nullable
		/// val is null.  Otherwise, the .Value property is used.  So, default decimal values can be passed rather
		/// then DBNull.
		/// </summary>
		public static void AddNullableOfDecimalToCommand(OracleCommand oracleCommand, string paramName, decimal? val)
		{
			// Unlike the other Add methods, both branches set the parameter type to Number
			// explicitly instead of letting AddWithValue infer it from the value, so the null case
			// is typed as well.
			if(!val.HasValue)
			{
				OracleParameter decParam = new OracleParameter(paramName, OracleType.Number);
				decParam.Value = DBNull.Value;
				oracleCommand.Parameters.Add(decParam);
			}
			else
			{
				// Same Number type as the null branch. Only the value differs.
				OracleParameter decParam = new OracleParameter(paramName, OracleType.Number);
				decParam.Value = val.Value;
				oracleCommand.Parameters.Add(decParam);
			}
		}

		/// <summary>
		/// Call this method to make the parameter <i>val</i> be non-null whenever the reader's columnName column
		/// is non-null.
		/// </summary>
		public static float? GetNullableOfSingleFromDbCol(OracleDataReader reader, string columnName)
		{
			// An unknown column name throws, and NULL is returned as null.
			int colIndex = reader.GetOrdinal(columnName);
			if(!reader.IsDBNull(colIndex))
			{
				return reader.GetFloat(colIndex);
			}
			else
			{
				return null;
			}
		}

		/// <summary>
		/// Adds the nullable float to the OracleCommand.  The Parameter's value will be DBNull if the nullable
		/// val is null.  Otherwise, the .Value property is used.  So, default float values can be passed rather
		/// then DBNull.
		/// </summary>
		public static void AddNullableOfSingleToCommand(OracleCommand oracleCommand, string paramName, float? val)
		{
			// Null is sent as DBNull.Value. 0f stays 0f.
			if(!val.HasValue)
			{
				oracleCommand.Parameters.AddWithValue(paramName, DBNull.Value);
			}
			else
			{
				oracleCommand.Parameters.AddWithValue(paramName, val.Value);
			}
		}

		/// <summary>
		/// Call this method to make the parameter <i>val</i> be non-null whenever the reader's columnName column
		/// is non-null.
		/// </summary>
		public static byte? GetNullableOfByteFromDbCol(OracleDataReader reader, string columnName)
		{
			// An unknown column name throws, and NULL is returned as null.
			int colIndex = reader.GetOrdinal(columnName);
			if(!reader.IsDBNull(colIndex))
			{
				return reader.GetByte(colIndex);
			}
			else
			{
				return null;
			}
		}

		/// <summary>
		/// Adds the nullable Byte to the OracleCommand.  The Parameter's value will be DBNull if the nullable
		/// val is null.  Otherwise, the .Value property is used.  So, default Byte values can be passed rather
		/// then DBNull.
		/// </summary>
		public static void AddNullableOfByteToCommand(OracleCommand oracleCommand, string paramName, byte? val)
		{
			// Null is sent as DBNull.Value. Zero stays zero.
			if(!val.HasValue)
			{
				oracleCommand.Parameters.AddWithValue(paramName, DBNull.Value);
			}
			else
			{
				oracleCommand.Parameters.AddWithValue(paramName, val.Value);
			}
		}

		/// <summary>
		/// Call this method to make the parameter <i>val</i> be non-null whenever the reader's columnName column
		/// is non-null.
		/// </summary>
		public static Guid? GetNullableOfGuidFromDbCol(OracleDataReader reader, string columnName)
		{
			// An unknown column name throws, and NULL is returned as null.
			int colIndex = reader.GetOrdinal(columnName);
			if(!reader.IsDBNull(colIndex))
			{
				return reader.GetGuid(colIndex);
			}
			else
			{
				return null;
			}
		}

		/// <summary>
		/// Adds the nullable Guid to the OracleCommand.  The Parameter's value will be DBNull if the nullable
		/// val is null.  Otherwise, the .Value property is used.  So, default Guid values can be passed rather
		/// then DBNull.
		/// </summary>
		public static void AddNullableOfGuidToCommand(OracleCommand oracleCommand, string paramName, Guid? val)
		{
			// Null is sent as DBNull.Value. Guid.Empty is sent as a value, not as NULL.
			if(!val.HasValue)
			{
				oracleCommand.Parameters.AddWithValue(paramName, DBNull.Value);
			}
			else
			{
				oracleCommand.Parameters.AddWithValue(paramName, val.Value);
			}
		}

		/// <summary>
		/// Call this method to make the parameter <i>val</i> be non-null whenever the reader's columnName column
		/// is non-null.
		/// </summary>
		public static bool? GetNullableOfBooleanFromDbCol(OracleDataReader reader, string columnName)
		{
			// An unknown column name throws, and NULL is returned as null.
			int colIndex = reader.GetOrdinal(columnName);
			if(!reader.IsDBNull(colIndex))
			{
				return reader.GetBoolean(colIndex);
			}
			else
			{
				return null;
			}
		}

		/// <summary>
		/// Adds the nullable bool to the OracleCommand.  The Parameter's value will be DBNull if the nullable
		/// val is null.  Otherwise, the .Value property is used.  So, default bool values can be passed rather
		/// then DBNull.
		/// </summary>
		public static void AddNullableOfBooleanToCommand(OracleCommand oracleCommand, string paramName, bool? val)
		{
			// Null is sent as DBNull.Value. false is sent as a value, not as NULL.
			if(!val.HasValue)
			{
				oracleCommand.Parameters.AddWithValue(paramName, DBNull.Value);
			}
			else
			{
				oracleCommand.Parameters.AddWithValue(paramName, val.Value);
			}
		}
	}
}
