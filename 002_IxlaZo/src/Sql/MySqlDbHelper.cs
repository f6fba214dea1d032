/*
 * Moves values between MySqlDataReader columns, MySqlCommand parameters and the library's nullable
 * wrapper types, using static methods that share no state. Every reader method finds its column by
 * name with GetOrdinal, so the reader must already be positioned on a row. Methods that return a
 * wrapper, string, array or object turn a database NULL into a null reference. Methods that return
 * a plain value type call the reader's typed getter directly and leave NULL handling to it.
 * Writers append a named parameter and send DBNull.Value in place of a null argument.
 */
using System;
using MySql.Data.MySqlClient;
using IxlaZo.Common;

namespace IxlaZo.Sql
{
	/// <summary>
	/// Read and write helper functions for MySql commands and readers,
	/// with support for the nullable wrapper types
	/// </summary>
	[CLSCompliant(false)]
	public class MySqlDbHelper
	{
		/// <summary>
		/// Every member is static, so an instance carries no state and is never needed to call
		/// them.
		/// </summary>
		public MySqlDbHelper()
		{
		}

		public static string GetStringFromDbCol(MySqlDataReader reader, string columnName)
		{
			int i = reader.GetOrdinal(columnName);
			// Checking IsDBNull first lets a NULL column come back as a null reference instead of
			// reaching GetString; the other nullable readers follow the same pattern.
			if (!reader.IsDBNull(i))
			{
				return reader.GetString(i);
			}
			else
			{
				return null;
			}
		}

		public static byte[] GetBytesFromDbCol(MySqlDataReader reader, string columnName)
		{
			int i = reader.GetOrdinal(columnName);
			if (!reader.IsDBNull(i))
			{
				// When called with a null buffer, GetBytes reports the field's full length without
				// copying anything. The array is then sized to that length and filled by a second
				// call, so a 16-byte value gives a length of 16 and one 16-byte copy.
				long length = reader.GetBytes(i, 0, null, 0, int.MaxValue);
				byte[] buffer = new byte[length];
				// The cast to int limits the copy to fields shorter than int.MaxValue bytes, the
				// same cap passed as the length in the first call.
				reader.GetBytes(i, 0, buffer, 0, (int)length);
				return buffer;
			}
			else
			{
				return null;
			}
		}

		public static object GetObjectFromDbCol(MySqlDataReader reader, string columnName)
		{
			int i = reader.GetOrdinal(columnName);
			if (!reader.IsDBNull(i))
			{
				// The value keeps whatever .NET type the provider chose for the column; only NULL
				// is replaced.
				return reader.GetValue(i);
			}
			else
			{
				return null;
			}
		}

		public static void AddStringToCommand(MySqlCommand mySqlCommand, string paramName, string stringValue)
		{
			if (stringValue == null)
			{
				// DBNull.Value is the ADO.NET marker for SQL NULL, so a null argument becomes a
				// NULL parameter; every nullable writer below repeats this pattern.
				mySqlCommand.Parameters.Add(paramName, System.DBNull.Value);
			}
			else
			{
				// Casting to object binds the call to the name-and-value overload of Add.
				mySqlCommand.Parameters.Add(paramName, (object)stringValue);
			}
		}

		public static void AddBytesToCommand(MySqlCommand mySqlCommand, string paramName, byte[] val)
		{
			if (val == null)
			{
				mySqlCommand.Parameters.Add(paramName, System.DBNull.Value);
			}
			else
			{
				mySqlCommand.Parameters.Add(paramName, (object)val);
			}
		}

		public static void AddTimestampToCommand(MySqlCommand mySqlCommand, string paramName, byte[] val)
		{
			if (val == null)
			{
				// A missing value gets a parameter built with the Timestamp type, so the NULL
				// still carries a column type; a byte array that is present is added untyped.
				MySqlParameter parameter = new MySqlParameter(paramName, MySqlDbType.Timestamp);
				parameter.Value = System.DBNull.Value;
				mySqlCommand.Parameters.Add(parameter);
			}
			else
			{
				mySqlCommand.Parameters.Add(paramName, (object)val);
			}
		}

		public static NullableInt GetNullableIntFromDbCol(MySqlDataReader reader, string columnName)
		{
			int i = reader.GetOrdinal(columnName);
			if (!reader.IsDBNull(i))
			{
				// Reading through the text form instead of GetInt32 accepts any column whose value
				// prints as a whole number, so a stored 42 of a wider integer type gives 42. Text
				// such as 42.5 makes int.Parse throw FormatException, and values outside the int
				// range throw OverflowException.
				int value = int.Parse(reader.GetValue(i).ToString());
				return new NullableInt(value);
			}
			else
			{
				return null;
			}
		}

		public static void AddNullableIntToCommand(MySqlCommand mySqlCommand, string paramName, NullableInt val)
		{
			if (val == null)
			{
				mySqlCommand.Parameters.Add(paramName, System.DBNull.Value);
			}
			else
			{
				// Only the unwrapped Value is passed, so the provider sees a plain int and never
				// the wrapper object; the other nullable writers unwrap the same way.
				mySqlCommand.Parameters.Add(paramName, (object)val.Value);
			}
		}

		public static NullableInteger GetNullableIntegerFromDbCol(MySqlDataReader reader, string columnName)
		{
			int i = reader.GetOrdinal(columnName);
			if (!reader.IsDBNull(i))
			{
				// Unlike the NullableInt reader above, this one reads with GetInt32 directly.
				return new NullableInteger(reader.GetInt32(i));
			}
			else
			{
				return null;
			}
		}

		public static void AddNullableIntegerToCommand(MySqlCommand mySqlCommand, string paramName, NullableInteger val)
		{
			if (val == null)
			{
				mySqlCommand.Parameters.Add(paramName, System.DBNull.Value);
			}
			else
			{
				mySqlCommand.Parameters.Add(paramName, (object)val.Value);
			}
		}

		public static NullableLong GetNullableLongFromDbCol(MySqlDataReader reader, string columnName)
		{
			int i = reader.GetOrdinal(columnName);
			if (!reader.IsDBNull(i))
			{
				return new NullableLong(reader.GetInt64(i));
			}
			else
			{
				return null;
			}
		}

		public static void AddNullableLongToCommand(MySqlCommand mySqlCommand, string paramName, NullableLong val)
		{
			if (val == null)
			{
				mySqlCommand.Parameters.Add(paramName, System.DBNull.Value);
			}
			else
			{
				mySqlCommand.Parameters.Add(paramName, (object)val.Value);
			}
		}

		public static NullableShort GetNullableShortFromDbCol(MySqlDataReader reader, string columnName)
		{
			int i = reader.GetOrdinal(columnName);
			if (!reader.IsDBNull(i))
			{
				return new NullableShort(reader.GetInt16(i));
			}
			else
			{
				return null;
			}
		}

		public static void AddNullableShortToCommand(MySqlCommand mySqlCommand, string paramName, NullableShort val)
		{
			if (val == null)
			{
				mySqlCommand.Parameters.Add(paramName, System.DBNull.Value);
			}
			else
			{
				mySqlCommand.Parameters.Add(paramName, (object)val.Value);
			}
		}

		public static int GetIntegerFromDbCol(MySqlDataReader reader, string columnName)
		{
			// Neither this method nor the other plain-value readers check for NULL; the reader's
			// typed getter decides what happens.
			int i = reader.GetOrdinal(columnName);
			return reader.GetInt32(i);
		}

		public static int GetInt32FromDbCol(MySqlDataReader reader, string columnName)
		{
			// Has the same body as GetIntegerFromDbCol, so both names read a 32-bit integer.
			int i = reader.GetOrdinal(columnName);
			return reader.GetInt32(i);
		}

		public static long GetInt64FromDbCol(MySqlDataReader reader, string columnName)
		{
			int i = reader.GetOrdinal(columnName);
			return reader.GetInt64(i);
		}

		public static byte GetByteFromDbCol(MySqlDataReader reader, string columnName)
		{
			int i = reader.GetOrdinal(columnName);
			// GetByte reads a single unsigned byte; the nullable byte reader below uses the same
			// getter after its NULL check.
			return reader.GetByte(i);
		}

		public static void AddIntegerToCommand(MySqlCommand mySqlCommand, string paramName, int val)
		{
			mySqlCommand.Parameters.Add(paramName, (object)val);
		}

		public static void AddDecimalToCommand(MySqlCommand mySqlCommand, string paramName, decimal val)
		{
			// The parameter is typed as Decimal explicitly instead of being left for the provider
			// to infer from the value.
			MySqlParameter parameter = new MySqlParameter(paramName, MySqlDbType.Decimal);
			parameter.Value = val;
			mySqlCommand.Parameters.Add(parameter);
		}

		public static void AddSingleToCommand(MySqlCommand mySqlCommand, string paramName, float val)
		{
			mySqlCommand.Parameters.Add(paramName, (object)val);
		}

		public static void AddInt16ToCommand(MySqlCommand mySqlCommand, string paramName, short val)
		{
			mySqlCommand.Parameters.Add(paramName, (object)val);
		}

		public static void AddGuidToCommand(MySqlCommand mySqlCommand, string paramName, Guid val)
		{
			mySqlCommand.Parameters.Add(paramName, (object)val);
		}

		public static void AddInt32ToCommand(MySqlCommand mySqlCommand, string paramName, int val)
		{
			mySqlCommand.Parameters.Add(paramName, (object)val);
		}

		public static void AddInt64ToCommand(MySqlCommand mySqlCommand, string paramName, long val)
		{
			mySqlCommand.Parameters.Add(paramName, (object)val);
		}

		public static void AddByteToCommand(MySqlCommand mySqlCommand, string paramName, byte val)
		{
			mySqlCommand.Parameters.Add(paramName, (object)val);
		}

		public static int GetintFromDbCol(MySqlDataReader reader, string columnName)
		{
			int i = reader.GetOrdinal(columnName);
			// Reads the column as a decimal and converts it with an explicit cast, which drops the
			// fraction toward zero: 3.9 gives 3 and -3.9 gives -3. A value outside the int range
			// throws OverflowException.
			return (int)reader.GetDecimal(i);
		}

		public static void AddintToCommand(MySqlCommand mySqlCommand, string paramName, int val)
		{
			// Has the same body as AddIntegerToCommand and AddInt32ToCommand; the three names
			// produce identical parameters.
			mySqlCommand.Parameters.Add(paramName, (object)val);
		}

		public static void AddDateToCommand(MySqlCommand mySqlCommand, string paramName, DateTime val)
		{
			// Sends the whole DateTime, time of day included; nothing here strips the time for a
			// date column.
			mySqlCommand.Parameters.Add(paramName, (object)val);
		}

		public static void AddDateTimeToCommand(MySqlCommand mySqlCommand, string paramName, DateTime val)
		{
			mySqlCommand.Parameters.Add(paramName, (object)val);
		}

		public static DateTime GetDateFromDbCol(MySqlDataReader reader, string columnName)
		{
			// Delegates to the date-time reader, so the time part read from the column is kept as
			// it is.
			return GetDateTimeFromDbCol(reader, columnName);
		}

		public static DateTime GetDateTimeFromDbCol(MySqlDataReader reader, string columnName)
		{
			int i = reader.GetOrdinal(columnName);
			return reader.GetDateTime(i);
		}

		/// <summary>
		/// GetDateTime supplies the value for both the NullableDate and NullableDateTime readers;
		/// the only difference is the wrapper type.
		/// </summary>
		public static NullableDate GetNullableDateFromDbCol(MySqlDataReader reader, string columnName)
		{
			int i = reader.GetOrdinal(columnName);
			if (!reader.IsDBNull(i))
			{
				return new NullableDate(reader.GetDateTime(i));
			}
			else
			{
				return null;
			}
		}

		public static void AddNullableDateToCommand(MySqlCommand mySqlCommand, string paramName, NullableDate val)
		{
			if (val == null)
			{
				mySqlCommand.Parameters.Add(paramName, System.DBNull.Value);
			}
			else
			{
				mySqlCommand.Parameters.Add(paramName, (object)val.Value);
			}
		}

		public static NullableDateTime GetNullableDateTimeFromDbCol(MySqlDataReader reader, string columnName)
		{
			int i = reader.GetOrdinal(columnName);
			if (!reader.IsDBNull(i))
			{
				return new NullableDateTime(reader.GetDateTime(i));
			}
			else
			{
				return null;
			}
		}

		public static void AddNullableDateTimeToCommand(MySqlCommand mySqlCommand, string paramName, NullableDateTime val)
		{
			if (val == null)
			{
				mySqlCommand.Parameters.Add(paramName, System.DBNull.Value);
			}
			else
			{
				mySqlCommand.Parameters.Add(paramName, (object)val.Value);
			}
		}

		public static bool GetboolFromDbCol(MySqlDataReader reader, string columnName)
		{
			// A lower-case alias of GetBooleanFromDbCol with identical behavior.
			return GetBooleanFromDbCol(reader, columnName);
		}

		public static bool GetBooleanFromDbCol(MySqlDataReader reader, string columnName)
		{
			int i = reader.GetOrdinal(columnName);
			return reader.GetBoolean(i);
		}

		public static void AddboolToCommand(MySqlCommand mySqlCommand, string paramName, bool val)
		{
			// Forwards to AddBooleanToCommand, so both names add the same boolean parameter.
			AddBooleanToCommand(mySqlCommand, paramName, val);
		}

		public static void AddBooleanToCommand(MySqlCommand mySqlCommand, string paramName, bool val)
		{
			mySqlCommand.Parameters.Add(paramName, (object)val);
		}

		public static NullableDouble GetNullableDoubleFromDbCol(MySqlDataReader reader, string columnName)
		{
			int i = reader.GetOrdinal(columnName);
			if (!reader.IsDBNull(i))
			{
				return new NullableDouble(reader.GetDouble(i));
			}
			else
			{
				return null;
			}
		}

		public static NullableDecimal GetNullableDecimalFromDbCol(MySqlDataReader reader, string columnName)
		{
			int i = reader.GetOrdinal(columnName);
			if (!reader.IsDBNull(i))
			{
				return new NullableDecimal(reader.GetDecimal(i));
			}
			else
			{
				return null;
			}
		}

		public static decimal GetDecimalFromDbCol(MySqlDataReader reader, string columnName)
		{
			int i = reader.GetOrdinal(columnName);
			return reader.GetDecimal(i);
		}

		public static float GetSingleFromDbCol(MySqlDataReader reader, string columnName)
		{
			int i = reader.GetOrdinal(columnName);
			return reader.GetFloat(i);
		}

		public static short GetInt16FromDbCol(MySqlDataReader reader, string columnName)
		{
			int i = reader.GetOrdinal(columnName);
			return reader.GetInt16(i);
		}

		public static Guid GetGuidFromDbCol(MySqlDataReader reader, string columnName)
		{
			int i = reader.GetOrdinal(columnName);
			// GetGuid needs the provider to be able to read the column as a Guid; no conversion is
			// done here.
			return reader.GetGuid(i);
		}

		public static NullableSingle GetNullableSingleFromDbCol(MySqlDataReader reader, string columnName)
		{
			int i = reader.GetOrdinal(columnName);
			if (!reader.IsDBNull(i))
			{
				// GetFloat gives a 32-bit value, which matches the float that NullableSingle
				// wraps.
				return new NullableSingle(reader.GetFloat(i));
			}
			else
			{
				return null;
			}
		}

		/// <summary>
		/// The NullableInt16, NullableInt32 and NullableInt64 readers mirror the Short, Integer and
		/// Long readers above. They use the same getters but return the other wrapper types.
		/// </summary>
		public static NullableInt16 GetNullableInt16FromDbCol(MySqlDataReader reader, string columnName)
		{
			int i = reader.GetOrdinal(columnName);
			if (!reader.IsDBNull(i))
			{
				return new NullableInt16(reader.GetInt16(i));
			}
			else
			{
				return null;
			}
		}

		public static NullableInt32 GetNullableInt32FromDbCol(MySqlDataReader reader, string columnName)
		{
			int i = reader.GetOrdinal(columnName);
			if (!reader.IsDBNull(i))
			{
				return new NullableInt32(reader.GetInt32(i));
			}
			else
			{
				return null;
			}
		}

		public static NullableInt64 GetNullableInt64FromDbCol(MySqlDataReader reader, string columnName)
		{
			int i = reader.GetOrdinal(columnName);
			if (!reader.IsDBNull(i))
			{
				return new NullableInt64(reader.GetInt64(i));
			}
			else
			{
				return null;
			}
		}

		public static NullableByte GetNullableByteFromDbCol(MySqlDataReader reader, string columnName)
		{
			int i = reader.GetOrdinal(columnName);
			if (!reader.IsDBNull(i))
			{
				return new NullableByte(reader.GetByte(i));
			}
			else
			{
				return null;
			}
		}

		public static NullableGuid GetNullableGuidFromDbCol(MySqlDataReader reader, string columnName)
		{
			int i = reader.GetOrdinal(columnName);
			if (!reader.IsDBNull(i))
			{
				return new NullableGuid(reader.GetGuid(i));
			}
			else
			{
				return null;
			}
		}

		public static NullableBoolean GetNullableBooleanFromDbCol(MySqlDataReader reader, string columnName)
		{
			int i = reader.GetOrdinal(columnName);
			if (!reader.IsDBNull(i))
			{
				return new NullableBoolean(reader.GetBoolean(i));
			}
			else
			{
				return null;
			}
		}

		public static void AddNullableDoubleToCommand(MySqlCommand mySqlCommand, string paramName, NullableDouble val)
		{
			if (val == null)
			{
				mySqlCommand.Parameters.Add(paramName, System.DBNull.Value);
			}
			else
			{
				mySqlCommand.Parameters.Add(paramName, (object)val.Value);
			}
		}

		public static void AddNullableBooleanToCommand(MySqlCommand mySqlCommand, string paramName, NullableBoolean val)
		{
			if (val == null)
			{
				mySqlCommand.Parameters.Add(paramName, System.DBNull.Value);
			}
			else
			{
				mySqlCommand.Parameters.Add(paramName, (object)val.Value);
			}
		}

		public static void AddNullableDecimalToCommand(MySqlCommand mySqlCommand, string paramName, NullableDecimal val)
		{
			MySqlParameter parameter;
			// Both branches build a parameter typed as Decimal, so the NULL sent for a missing
			// value still carries the decimal type, unlike the other nullable writers, which add
			// NULL untyped.
			if (val == null)
			{
				parameter = new MySqlParameter(paramName, MySqlDbType.Decimal);
				parameter.Value = System.DBNull.Value;
				mySqlCommand.Parameters.Add(parameter);
			}
			else
			{
				parameter = new MySqlParameter(paramName, MySqlDbType.Decimal);
				parameter.Value = val.Value;
				mySqlCommand.Parameters.Add(parameter);
			}
		}

		public static void AddNullableSingleToCommand(MySqlCommand mySqlCommand, string paramName, NullableSingle val)
		{
			if (val == null)
			{
				mySqlCommand.Parameters.Add(paramName, System.DBNull.Value);
			}
			else
			{
				mySqlCommand.Parameters.Add(paramName, (object)val.Value);
			}
		}

		public static void AddNullableInt16ToCommand(MySqlCommand mySqlCommand, string paramName, NullableInt16 val)
		{
			if (val == null)
			{
				mySqlCommand.Parameters.Add(paramName, System.DBNull.Value);
			}
			else
			{
				mySqlCommand.Parameters.Add(paramName, (object)val.Value);
			}
		}

		public static void AddNullableByteToCommand(MySqlCommand mySqlCommand, string paramName, NullableByte val)
		{
			if (val == null)
			{
				mySqlCommand.Parameters.Add(paramName, System.DBNull.Value);
			}
			else
			{
				mySqlCommand.Parameters.Add(paramName, (object)val.Value);
			}
		}

		public static void AddNullableGuidToCommand(MySqlCommand mySqlCommand, string paramName, NullableGuid val)
		{
			if (val == null)
			{
				mySqlCommand.Parameters.Add(paramName, System.DBNull.Value);
			}
			else
			{
				mySqlCommand.Parameters.Add(paramName, (object)val.Value);
			}
		}

		public static void AddNullableInt64ToCommand(MySqlCommand mySqlCommand, string paramName, NullableInt64 val)
		{
			if (val == null)
			{
				mySqlCommand.Parameters.Add(paramName, System.DBNull.Value);
			}
			else
			{
				mySqlCommand.Parameters.Add(paramName, (object)val.Value);
			}
		}

		public static void AddObjectToCommand(MySqlCommand mySqlCommand, string paramName, object val)
		{
			// Null becomes DBNull.Value; a DBNull.Value passed in directly also reaches the
			// provider unchanged through the else branch.
			if (val == null)
			{
				mySqlCommand.Parameters.Add(paramName, System.DBNull.Value);
			}
			else
			{
				// A non-null object is passed as it is, so its runtime type decides how the
				// provider binds it.
				mySqlCommand.Parameters.Add(paramName, val);
			}
		}

		public static double GetDoubleFromDbCol(MySqlDataReader reader, string columnName)
		{
			int i = reader.GetOrdinal(columnName);
			return reader.GetDouble(i);
		}

		public static void AddDoubleToCommand(MySqlCommand mySqlCommand, string paramName, double val)
		{
			mySqlCommand.Parameters.Add(paramName, (object)val);
		}
	}
}
