using System;
using System.Data.OleDb;

namespace IxlaZo.Sql
{
	/// <summary>
	/// OleDb helper methods for System.Nullable values.
	/// </summary>	
	public class OleDbHelper2 : OleDbHelper
	{
		#region Nullable


		/// <summary>
		/// Get a Nullable(OfInt16) from a db col.  Must pass in the name of the column
		/// </summary>
		///<param name="reader">The System.Data.OleDb.OleDbDataReader.</param>
		///<param name="columnName">The name of the column in the database table.</param>
		///<example>
		///<code>
		///[C#]	
		///while(reader.Read()){
		///	valueType.PropertyName = OleDbHelper2.GetNullableOfInt16FromDbCol(reader,"ColumnName"); }
		///</code>
		///</example>
		public static Nullable<Int16> GetNullableOfInt16FromDbCol(OleDbDataReader reader, string columnName)
		{
			// The column name must exist in the result set; GetOrdinal throws otherwise.
			int ordinal = reader.GetOrdinal(columnName);

			// NULL is checked first because GetInt16 throws on a null field. NULL becomes a
			// Nullable with no value.
			if (!reader.IsDBNull(ordinal))
			{
				// The short converts implicitly to Nullable<Int16>. The field must already be
				// Int16.
				return reader.GetInt16(ordinal);
			}
			else
			{
				// A Nullable with no value is returned here, so callers test HasValue.
				return null;
			}
		}

		/// <summary>
		/// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method
		/// does *not* check for valid parameter values.
		/// </summary>
		///<param name="oleDbCommand">The System.Data.OleDb.OleDbCommand.</param>
		///<param name="paramName">The name of the parameter in the property.</param>
		///<param name="val">The Nullable(OfInt16) value to assign to the parameter.</param>
		/// <example>
		///<code>
		///[C#]	
		///AddNullableOfInt16ToCommand(OleDbCommand, "NullableOfInt16", NullableOfInt16);
		///</code>
		///</example>
		public static void AddNullableOfInt16ToCommand(OleDbCommand oleDbCommand,
												string paramName, Nullable<Int16> val)
		{
			// Comparing a Nullable to null tests HasValue, so only an empty Nullable is sent as
			// SQL NULL.
			if (val == null)
			{
				// DBNull.Value, not null, is what makes the provider send SQL NULL.
				oleDbCommand.Parameters.AddWithValue(paramName, DBNull.Value);
			}
			else 
			{
				// AddWithValue infers the parameter type from the unwrapped value. Binding is
				// positional, so the call order must match the placeholders.
				oleDbCommand.Parameters.AddWithValue(paramName, val.Value);
			}
		}

		/// <summary>
		/// Get a Nullable(OfInt32) from a db col.  Must pass in the name of the column
		/// </summary>
		///<param name="reader">The System.Data.OleDb.OleDbDataReader.</param>
		///<param name="columnName">The name of the column in the database table.</param>
		///<example>
		///<code>
		///[C#]	
		///while(reader.Read()){
		///	valueType.PropertyName = OleDbHelper2.GetNullableOfInt32FromDbCol(reader,"ColumnName"); }
		///</code>
		///</example>
		public static Nullable<Int32> GetNullableOfInt32FromDbCol(OleDbDataReader reader, string columnName)
		{
			// The column name must exist in the result set.
			int ordinal = reader.GetOrdinal(columnName);

			// NULL is checked first because GetInt32 throws on a null field.
			if (!reader.IsDBNull(ordinal))
			{
				// The field must already be Int32. No conversion is done.
				return reader.GetInt32(ordinal);
			}
			else
			{
				return null;
			}
		}

		/// <summary>
		/// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method
		/// does *not* check for valid parameter values.
		/// </summary>
		///<param name="sqlCommand">The System.Data.OleDb.OleDbCommand.</param>
		///<param name="paramName">The name of the parameter in the property.</param>
		///<param name="val">The Nullable(OfInt32) value to assign to the parameter.</param>
		/// <example>
		///<code>
		///[C#]	
		///AddNullableOfInt32ToCommand(OleDbCommand, "NullableOfInt32", NullableOfInt32);
		///</code>
		///</example>
		public static void AddNullableOfInt32ToCommand(OleDbCommand sqlCommand,
												string paramName, Nullable<Int32> val)
		{
			// An empty Nullable becomes SQL NULL.
			if (val == null)
			{
				sqlCommand.Parameters.AddWithValue(paramName, DBNull.Value);
			}
			else 
			{
				// The parameter type is inferred from the unwrapped Int32.
				sqlCommand.Parameters.AddWithValue(paramName, val.Value);
			}
		}

		/// <summary>
		/// Get a Nullable(OfInt64) from a db col.  Must pass in the name of the column
		/// </summary>
		///<param name="reader">The System.Data.OleDb.OleDbDataReader.</param>
		///<param name="columnName">The name of the column in the database table.</param>
		///<example>
		///<code>
		///[C#]	
		///while(reader.Read()){
		///	valueType.PropertyName = OleDbHelper2.GetNullableOfInt64FromDbCol(reader,"ColumnName"); }
		///</code>
		///</example>
		public static Nullable<Int64> GetNullableOfInt64FromDbCol(OleDbDataReader reader, string columnName)
		{
			// The column name must exist in the result set.
			int ordinal = reader.GetOrdinal(columnName);

			// NULL is checked first because GetInt64 throws on a null field.
			if (!reader.IsDBNull(ordinal))
			{
				return reader.GetInt64(ordinal);
			}
			else
			{
				return null;
			}
		}

		/// <summary>
		/// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method
		/// does *not* check for valid parameter values.
		/// </summary>
		///<param name="sqlCommand">The System.Data.OleDb.OleDbCommand.</param>
		///<param name="paramName">The name of the parameter in the property.</param>
		///<param name="val">The Nullable(OfInt64) value to assign to the parameter.</param>
		/// <example>
		///<code>
		///[C#]	
		///AddNullableOfInt64ToCommand(OleDbCommand, "NullableInt64", NullableInt64);
		///</code>
		///</example>
		public static void AddNullableOfInt64ToCommand(OleDbCommand sqlCommand,
												string paramName, Nullable<Int64> val)
		{
			// An empty Nullable becomes SQL NULL.
			if (val == null)
			{
				sqlCommand.Parameters.AddWithValue(paramName, DBNull.Value);
			}
			else 
			{
				sqlCommand.Parameters.AddWithValue(paramName, val.Value);
			}
		}

		/// <summary>
		/// Get a Nullable(OfDateTime) from a db col.  Must pass in the name of the column
		/// </summary>
		///<param name="reader">The System.Data.OleDb.OleDbDataReader.</param>
		///<param name="columnName">The name of the column in the database table.</param>
		///<example>
		///<code>
		///[C#]	
		///while(reader.Read()){
		///	valueType.PropertyName = OleDbHelper2.GetNullableOfDateTimeFromDbCol(reader,"ColumnName"); }
		///</code>
		///</example>
		public static Nullable<DateTime> GetNullableOfDateTimeFromDbCol(OleDbDataReader reader, string columnName)
		{
			// The column name must exist in the result set.
			int ordinal = reader.GetOrdinal(columnName);

			// NULL is checked first because GetDateTime throws on a null field.
			if (!reader.IsDBNull(ordinal))
			{
				return reader.GetDateTime(ordinal);
			}
			else
			{
				return null;
			}
		}

		/// <summary>
		/// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method
		/// does *not* check for valid parameter values.
		/// </summary>
		///<param name="sqlCommand">The System.Data.OleDb.OleDbCommand.</param>
		///<param name="paramName">The name of the parameter in the property.</param>
		///<param name="val">The Nullable(OfDateTime) value to assign to the parameter.</param>
		/// <example>
		///<code>
		///[C#]	
		///AddNullableOfDateTimeToCommand(OleDbCommand, "NullableDateTime", NullableDateTime);
		///</code>
		///</example>
		public static void AddNullableOfDateTimeToCommand(OleDbCommand sqlCommand,
												string paramName, Nullable<DateTime> val)
		{
			// An empty Nullable becomes SQL NULL.
			if (val == null)
			{
				sqlCommand.Parameters.AddWithValue(paramName, DBNull.Value);
			}
			else 
			{
				// The full DateTime, including any time part, is bound with an inferred type.
				sqlCommand.Parameters.AddWithValue(paramName, val.Value);
			}
		}

		/// <summary>
		/// Get a Nullable(OfDouble) from a db col.  Must pass in the name of the column
		/// </summary>
		///<param name="reader">The System.Data.OleDb.OleDbDataReader.</param>
		///<param name="columnName">The name of the column in the database table.</param>
		///<example>
		///<code>
		///[C#]	
		///while(reader.Read()){
		///	valueType.PropertyName = OleDbHelper2.GetNullableOfDoubleFromDbCol(reader,"ColumnName"); }
		///</code>
		///</example>
		public static Nullable<Double> GetNullableOfDoubleFromDbCol(OleDbDataReader reader, string columnName)
		{
			// The column name must exist in the result set.
			int ordinal = reader.GetOrdinal(columnName);

			// NULL is checked first because GetDouble throws on a null field.
			if (!reader.IsDBNull(ordinal))
			{
				return reader.GetDouble(ordinal);
			}
			else
			{
				return null;
			}
		}

		/// <summary>
		/// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method
		/// does *not* check for valid parameter values.
		/// </summary>
		///<param name="sqlCommand">The System.Data.OleDb.OleDbCommand.</param>
		///<param name="paramName">The name of the parameter in the property.</param>
		///<param name="val">The Nullable(OfDouble) value to assign to the parameter.</param>
		/// <example>
		///<code>
		///[C#]	
		///AddNullableOfDoubleToCommand(OleDbCommand, "NullableDouble", NullableDouble);
		///</code>
		///</example>
		public static void AddNullableOfDoubleToCommand(OleDbCommand sqlCommand,
												string paramName, Nullable<Double> val)
		{
			// An empty Nullable becomes SQL NULL.
			if (val == null)
			{
				sqlCommand.Parameters.AddWithValue(paramName, DBNull.Value);
			}
			else 
			{
				sqlCommand.Parameters.AddWithValue(paramName, val.Value);
			}
		}

		/// <summary>
		/// Get a Nullable(OfDecimal) from a db col.  Must pass in the name of the column
		/// </summary>
		///<param name="reader">The System.Data.OleDb.OleDbDataReader.</param>
		///<param name="columnName">The name of the column in the database table.</param>
		///<example>
		///<code>
		///[C#]	
		///while(reader.Read()){
		///	valueType.PropertyName = OleDbHelper2.GetNullableOfDecimalFromDbCol(reader,"ColumnName"); }
		///</code>
		///</example>
		public static Nullable<Decimal> GetNullableOfDecimalFromDbCol(OleDbDataReader reader, string columnName)
		{
			// The column name must exist in the result set.
			int ordinal = reader.GetOrdinal(columnName);

			// NULL is checked first because GetDecimal throws on a null field.
			if (!reader.IsDBNull(ordinal))
			{
				return reader.GetDecimal(ordinal);
			}
			else
			{
				return null;
			}
		}

		/// <summary>
		/// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method
		/// does *not* check for valid parameter values.
		/// </summary>
		///<param name="sqlCommand">The System.Data.OleDb.OleDbCommand.</param>
		///<param name="paramName">The name of the parameter in the property.</param>
		///<param name="val">The Nullable(OfDecimal) value to assign to the parameter.</param>
		/// <example>
		///<code>
		///[C#]	
		///AddNullableOfDecimalToCommand(OleDbCommand, "NullableDecimal", NullableDecimal);
		///</code>
		///</example>
		public static void AddNullableOfDecimalToCommand(OleDbCommand sqlCommand,
												string paramName, Nullable<Decimal> val)
		{
			// Only the NULL branch sets the type explicitly. A value goes through AddWithValue,
			// which infers the type from the decimal.
			if (val == null)
			{
				// DBNull.Value carries no type, so Decimal is set for the NULL case.
				OleDbParameter param = new OleDbParameter(paramName, OleDbType.Decimal);
				param.Value = DBNull.Value;
				sqlCommand.Parameters.Add(param);
			}
			else 
			{
				// The non-null decimal is bound with an inferred type.
				sqlCommand.Parameters.AddWithValue(paramName, val.Value);
			}
		}

		/// <summary>
		/// Get a Nullable(OfSingle) from a db col.  Must pass in the name of the column
		/// </summary>
		///<param name="reader">The System.Data.OleDb.OleDbDataReader.</param>
		///<param name="columnName">The name of the column in the database table.</param>
		///<example>
		///<code>
		///[C#]	
		///while(reader.Read()){
		///	valueType.PropertyName = OleDbHelper2.GetNullableOfSingleFromDbCol(reader,"ColumnName"); }
		///</code>
		///</example>
		public static Nullable<Single> GetNullableOfSingleFromDbCol(OleDbDataReader reader, string columnName)
		{
			// The column name must exist in the result set.
			int ordinal = reader.GetOrdinal(columnName);

			// NULL is checked first because GetFloat throws on a null field.
			if (!reader.IsDBNull(ordinal))
			{
				return reader.GetFloat(ordinal);
			}
			else
			{
				return null;
			}
		}

		/// <summary>
		/// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method
		/// does *not* check for valid parameter values.
		/// </summary>
		///<param name="sqlCommand">The System.Data.OleDb.OleDbCommand.</param>
		///<param name="paramName">The name of the parameter in the property.</param>
		///<param name="val">The Nullable(OfSingle) value to assign to the parameter.</param>
		/// <example>
		///<code>
		///[C#]	
		///AddNullableOfSingleToCommand(OleDbCommand, "NullableSingle", NullableSingle);
		///</code>
		///</example>
		public static void AddNullableOfSingleToCommand(OleDbCommand sqlCommand,
												string paramName, Nullable<Single> val)
		{
			// An empty Nullable becomes SQL NULL.
			if (val == null)
			{
				sqlCommand.Parameters.AddWithValue(paramName, DBNull.Value);
			}
			else 
			{
				sqlCommand.Parameters.AddWithValue(paramName, val.Value);
			}
		}

		/// <summary>
		/// Get a Nullable(OfByte) from a db col.  Must pass in the name of the column
		/// </summary>
		///<param name="reader">The System.Data.OleDb.OleDbDataReader.</param>
		///<param name="columnName">The name of the column in the database table.</param>
		///<example>
		///<code>
		///[C#]	
		///while(reader.Read()){
		///	valueType.PropertyName = OleDbHelper2.GetNullableOfByteFromDbCol(reader,"ColumnName"); }
		///</code>
		///</example>
		public static Nullable<Byte> GetNullableOfByteFromDbCol(OleDbDataReader reader, string columnName)
		{
			// The column name must exist in the result set.
			int ordinal = reader.GetOrdinal(columnName);

			// NULL is checked first because GetByte throws on a null field.
			if (!reader.IsDBNull(ordinal))
			{
				return reader.GetByte(ordinal);
			}
			else
			{
				return null;
			}
		}

		/// <summary>
		/// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method
		/// does *not* check for valid parameter values.
		/// </summary>
		///<param name="sqlCommand">The System.Data.OleDb.OleDbCommand.</param>
		///<param name="paramName">The name of the parameter in the property.</param>
		///<param name="val">The Nullable(OfByte) value to assign to the parameter.</param>
		/// <example>
		///<code>
		///[C#]	
		///AddNullableOfByteToCommand(OleDbCommand, "NullableByte", NullableByte);
		///</code>
		///</example>
		public static void AddNullableOfByteToCommand(OleDbCommand sqlCommand,
												string paramName, Nullable<Byte> val)
		{
			// Only the NULL branch sets TinyInt explicitly. A value goes through AddWithValue,
			// which infers the type from the byte.
			if (val == null)
			{
				// DBNull.Value carries no type, so TinyInt is set for the NULL case.
				OleDbParameter param = new OleDbParameter(paramName, OleDbType.TinyInt);
				param.Value = DBNull.Value;
				sqlCommand.Parameters.Add(param);
			}
			else 
			{
				sqlCommand.Parameters.AddWithValue(paramName, val.Value);
			}
		}

		/// <summary>
		/// Get a Nullable(OfGuid) from a db col.  Must pass in the name of the column
		/// </summary>
		///<param name="reader">The System.Data.OleDb.OleDbDataReader.</param>
		///<param name="columnName">The name of the column in the database table.</param>
		///<example>
		///<code>
		///[C#]	
		///while(reader.Read()){
		///	valueType.PropertyName = OleDbHelper2.GetNullableOfGuidFromDbCol(reader,"ColumnName"); }
		///</code>
		///</example>
		public static Nullable<Guid> GetNullableOfGuidFromDbCol(OleDbDataReader reader, string columnName)
		{
			// The column name must exist in the result set.
			int ordinal = reader.GetOrdinal(columnName);

			// NULL is checked first because GetGuid throws on a null field.
			if (!reader.IsDBNull(ordinal))
			{
				return reader.GetGuid(ordinal);
			}
			else
			{
				return null;
			}
		}

		/// <summary>
		/// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method
		/// does *not* check for valid parameter values.
		/// </summary>
		///<param name="sqlCommand">The System.Data.OleDb.OleDbCommand.</param>
		///<param name="paramName">The name of the parameter in the property.</param>
		///<param name="val">The Nullable(OfGuid) value to assign to the parameter.</param>
		/// <example>
		///<code>
		///[C#]	
		///AddNullableOfGuidToCommand(OleDbCommand, "NullableGuid", NullableGuid);
		///</code>
		///</example>
		public static void AddNullableOfGuidToCommand(OleDbCommand sqlCommand,
												string paramName, Nullable<Guid> val)
		{
			// An empty Nullable becomes SQL NULL. Guid.Empty is sent as a value.
			if (val == null)
			{
				sqlCommand.Parameters.AddWithValue(paramName, DBNull.Value);
			}
			else 
			{
				sqlCommand.Parameters.AddWithValue(paramName, val.Value);
			}
		}

		/// <summary>
		/// Get a Nullable(OfBoolean) from a db col.  Must pass in the name of the column
		/// </summary>
		///<param name="reader">The System.Data.OleDb.OleDbDataReader.</param>
		///<param name="columnName">The name of the column in the database table.</param>
		///<example>
		///<code>
		///[C#]	
		///while(reader.Read()){
		///	valueType.PropertyName = OleDbHelper2.GetNullableOfBooleanFromDbCol(reader,"ColumnName"); }
		///</code>
		///</example>
		public static Nullable<Boolean> GetNullableOfBooleanFromDbCol(OleDbDataReader reader, string columnName)
		{
			// The column name must exist in the result set.
			int ordinal = reader.GetOrdinal(columnName);

			// NULL is checked first because GetBoolean throws on a null field.
			if (!reader.IsDBNull(ordinal))
			{
				return reader.GetBoolean(ordinal);
			}
			else
			{
				return null;
			}
		}

		/// <summary>
		/// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method
		/// does *not* check for valid parameter values.
		/// </summary>
		///<param name="sqlCommand">The System.Data.OleDb.OleDbCommand.</param>
		///<param name="paramName">The name of the parameter in the property.</param>
		///<param name="val">The Nullable(OfBoolean) value to assign to the parameter.</param>
		/// <example>
		///<code>
		///[C#]	
		///AddNullableOfBooleanToCommand(OleDbCommand, "NullableBoolean", NullableBoolean);
		///</code>
		///</example>
		public static void AddNullableOfBooleanToCommand(OleDbCommand sqlCommand,
												string paramName, Nullable<Boolean> val)
		{
			// An empty Nullable becomes SQL NULL. False is sent as a value.
			if (val == null)
			{
				sqlCommand.Parameters.AddWithValue(paramName, DBNull.Value);
			}
			else 
			{
				sqlCommand.Parameters.AddWithValue(paramName, val.Value);
			}
		}

		#endregion Nullable

            
	}
}
