/*
 * Static helpers that move values between SQL Server and .NET in both directions. The read side
 * takes a reader already positioned on a row, finds the column's ordinal by name and calls the
 * matching typed getter. The Nullable variants check DBNull first and return null for SQL NULL;
 * the plain variants let the reader throw. The write side appends a named parameter to the
 * command's Parameters collection and turns a C# null into DBNull.Value. No state is shared
 * between calls, and each Add call appends a new parameter without checking for an existing name.
 */
using System;
using System.Text;

using System.Data.SqlClient;
using System.Data;

using IxlaZo.Common;

namespace IxlaZo.Sql
{
	/// <summary>
	/// Holds no fields, and every member is static, so an instance has nothing to work on;
	/// SqlHelper2 derives from it and so exposes these helpers under its own name as well.
	/// </summary>
	public class SqlHelper
	{
		public SqlHelper()
		{
		}

		#region StringMethods
		
		/// <summary>
		/// Returns null for SQL NULL instead of letting GetString throw; a column that is not
		/// character data still throws InvalidCastException, because GetString does not convert.
		/// </summary>
		public static string GetStringFromDbCol(SqlDataReader reader, string columnName)
		{
			// GetOrdinal throws IndexOutOfRangeException when the current result set has no column
			// of this name, so a misspelt name fails here rather than yielding null.
			int ordinal = reader.GetOrdinal( columnName );
			if ( ! reader.IsDBNull(ordinal) )
			{
				return reader.GetString( ordinal );
			}
			else
			{
				return null;
			}
		}
		#endregion

		#region ByteArray

		/// <summary>
		/// Reads the whole binary value in two GetBytes passes: the first only measures the value,
		/// the second copies it.
		/// </summary>
		public static byte[] GetByteArrayFromDbCol(SqlDataReader reader, string columnName)
		{
			int ordinal = reader.GetOrdinal( columnName );
			if ( ! reader.IsDBNull( ordinal ) )
			{
				// Create a byte array of the correct length, and fill it
				long imageSize = reader.GetBytes(ordinal, 0 ,null, 0, Int32.MaxValue);
				// imageSize comes from GetBytes called with a null buffer, which copies nothing
				// and returns the field's total length; Int32.MaxValue there is only the requested
				// length.
				byte[] bytes = new byte[imageSize];
				// Copies from field offset 0 into the start of the array, so a 5-byte value fills
				// bytes[0] to bytes[4]; a zero-length value gives an empty array, not null.
				reader.GetBytes(ordinal, 0, bytes, 0, (int)imageSize);
				return bytes;	
			}
			else
			{
				return null;
			}
		}

		#endregion

		#region Object

		/// <summary>
		/// GetValue returns the value boxed in its provider-mapped .NET type, and SQL NULL becomes
		/// a C# null, so callers need only one kind of null test.
		/// </summary>
		public static object GetObjectFromDbCol(SqlDataReader reader, string columnName)
		{
			int ordinal = reader.GetOrdinal( columnName );
			if ( ! reader.IsDBNull(ordinal) )
			{
				return reader.GetValue(ordinal);
			}
			else
			{
				return null;
			}
		}

		#endregion

		#region StringMethods_SqlCommand

		/// <summary>
		/// A parameter whose Value is a C# null is treated as not supplied, so null is replaced by
		/// DBNull.Value to send SQL NULL; a non-null string has its type inferred as NVarChar.
		/// </summary>
		public static void AddStringToCommand(SqlCommand sqlCommand, string paramName, string stringValue)
		{
			if ( stringValue == null )
			{
				sqlCommand.Parameters.Add(paramName, DBNull.Value);  
			}       
			else
			{
				sqlCommand.Parameters.Add(paramName, stringValue);  
			}
		}
		#endregion

		#region AddByteArray_SqlCommand

		/// <summary>
		/// DBNull.Value carries no type to infer from, so the null branch fixes SqlDbType.Image; a
		/// non-null array goes through Add(name, object) and is inferred from byte[] as VarBinary.
		/// </summary>
		public static void AddByteArrayToCommand(SqlCommand sqlCommand, string paramName, byte[] val)
		{
			if ( val == null )
			{
				SqlParameter param = new SqlParameter(paramName, SqlDbType.Image);
				param.Value = DBNull.Value; 
				sqlCommand.Parameters.Add(param);  
			}       
			else
			{
				sqlCommand.Parameters.Add(paramName, val);  
			}
		}
		#endregion

		#region AddTimestamp
		
		/// <summary>
		/// Same shape as AddByteArrayToCommand, but the null parameter is typed Timestamp; a
		/// non-null array is added untyped and inferred from byte[].
		/// </summary>
		public static void AddTimestampToCommand(SqlCommand sqlCommand, string paramName, byte[] val)
		{
			if ( val == null )
			{
				SqlParameter param = new SqlParameter(paramName, SqlDbType.Timestamp);
				param.Value = DBNull.Value;				
				sqlCommand.Parameters.Add(param);  
			}       
			else
			{
				sqlCommand.Parameters.Add(paramName, val);  
			}
		}
		#endregion

		#region NullableIntMethods
		
		/// <summary>
		/// Returns null for SQL NULL, otherwise a NullableInt around the value; GetInt32 does not
		/// widen or narrow, so only a SQL int column is accepted.
		/// </summary>
		public static NullableInt GetNullableIntFromDbCol(SqlDataReader reader, string columnName)
		{
			int ordinal = reader.GetOrdinal( columnName );
			if ( ! reader.IsDBNull(ordinal) )
			{
				return new NullableInt( reader.GetInt32( ordinal ) );
			}
			else
			{
				return null;
			}
		}

		/// <summary>
		/// Passes val.Value, the wrapped value, rather than the wrapper, so type inference works on
		/// the plain value; a null wrapper becomes DBNull.Value.
		/// </summary>
		public static void AddNullableIntToCommand(SqlCommand sqlCommand, string paramName, NullableInt val)
		{
			if ( val == null )
			{
				sqlCommand.Parameters.Add(paramName, DBNull.Value);  
			}       
			else
			{
				sqlCommand.Parameters.Add(paramName, val.Value);  
			}
		}
		#endregion

		#region NullableInteger
		/// <summary>
		/// Same read as GetNullableIntFromDbCol, but wraps the value in NullableInteger; it also
		/// needs a SQL int column.
		/// </summary>
		public static NullableInteger GetNullableIntegerFromDbCol(SqlDataReader reader, string columnName)
		{
			int ordinal = reader.GetOrdinal( columnName );
			if ( ! reader.IsDBNull(ordinal) )
			{
				return new NullableInteger( reader.GetInt32( ordinal ) );
			}
			else
			{
				return null;
			}
		}

		/// <summary>
		/// Mirrors AddNullableIntToCommand for the NullableInteger wrapper.
		/// </summary>
		public static void AddNullableIntegerToCommand(SqlCommand sqlCommand, string paramName, NullableInteger val)
		{
			if ( val == null )
			{
				sqlCommand.Parameters.Add(paramName, DBNull.Value);  
			}       
			else
			{
				sqlCommand.Parameters.Add(paramName, val.Value);  
			}
		}
		#endregion

		#region NullableLong
		/// <summary>
		/// GetInt64 requires a bigint column; an int column throws InvalidCastException instead of
		/// being widened.
		/// </summary>
		public static NullableLong GetNullableLongFromDbCol(SqlDataReader reader, string columnName)
		{
			int ordinal = reader.GetOrdinal( columnName );
			if ( ! reader.IsDBNull(ordinal) )
			{
				return new NullableLong( reader.GetInt64( ordinal ) );
			}
			else
			{
				return null;
			}
		}

		/// <summary>
		/// Null wrapper becomes DBNull.Value; otherwise the wrapped value is added with its type
		/// inferred.
		/// </summary>
		public static void AddNullableLongToCommand(SqlCommand sqlCommand, string paramName, NullableLong val)
		{
			if ( val == null )
			{
				sqlCommand.Parameters.Add(paramName, DBNull.Value);  
			}       
			else
			{
				sqlCommand.Parameters.Add(paramName, val.Value);  
			}
		}
		#endregion

		#region NullableShort
		
		/// <summary>
		/// GetInt16 requires a smallint column.
		/// </summary>
		public static NullableShort GetNullableShortFromDbCol(SqlDataReader reader, string columnName)
		{
			int ordinal = reader.GetOrdinal( columnName );
			if ( ! reader.IsDBNull(ordinal) )
			{
				return new NullableShort( reader.GetInt16( ordinal ) );
			}
			else
			{
				return null;
			}
		}

		/// <summary>
		/// Same null handling as the other Nullable writers; the unwrapped value decides the
		/// inferred type.
		/// </summary>
		public static void AddNullableShortToCommand(SqlCommand sqlCommand, string paramName, NullableShort val)
		{
			if ( val == null )
			{
				sqlCommand.Parameters.Add(paramName, DBNull.Value);  
			}       
			else
			{
				sqlCommand.Parameters.Add(paramName, val.Value);  
			}
		}
		#endregion

		#region XInt

		/// <summary>
		/// Getters in this region call the typed reader method directly, so a SQL NULL in the
		/// column throws SqlNullValueException; use the Nullable getters for nullable columns.
		/// </summary>
		public static int GetIntegerFromDbCol(SqlDataReader reader, string columnName)
		{
			int ordinal = reader.GetOrdinal( columnName );
			return reader.GetInt32( ordinal );
		}
		/// <summary>
		/// Same body as GetIntegerFromDbCol; both read through GetInt32.
		/// </summary>
		public static int GetInt32FromDbCol(SqlDataReader reader, string columnName)
		{
			int ordinal = reader.GetOrdinal( columnName );
			return reader.GetInt32( ordinal );
		}

		public static long GetInt64FromDbCol(SqlDataReader reader, string columnName)
		{
			int ordinal = reader.GetOrdinal( columnName );
			return reader.GetInt64( ordinal );
		}

		/// <summary>
		/// GetByte requires a tinyint column.
		/// </summary>
		public static byte GetByteFromDbCol(SqlDataReader reader, string columnName)
		{
            int ordinal = reader.GetOrdinal(columnName);
			return reader.GetByte( ordinal );
		}

		/// <summary>
		/// val is an int variable, not the constant 0, so it has no implicit conversion to
		/// SqlDbType; the call binds to Add(string, object), and the type is inferred as Int.
		/// </summary>
		public static void AddIntegerToCommand(SqlCommand sqlCommand, string paramName, int val)
		{
			sqlCommand.Parameters.Add(paramName, val); 
		}
		public static void AddDecimalToCommand(SqlCommand sqlCommand, string paramName, decimal val)
		{
			// Unlike its neighbours, the type is fixed to Decimal instead of inferred; Precision
			// and Scale are not set here.
			SqlParameter p = new SqlParameter(paramName, SqlDbType.Decimal);
			p.Value = val;
			sqlCommand.Parameters.Add(p);
		}

		/// <summary>
		/// A float value is inferred as SqlDbType.Real.
		/// </summary>
		public static void AddSingleToCommand(SqlCommand sqlCommand, string paramName, float val)
		{
			sqlCommand.Parameters.Add(paramName, val); 
		}

		public static void AddInt16ToCommand(SqlCommand sqlCommand, string paramName, Int16 val)
		{
			sqlCommand.Parameters.Add(paramName, val); 
		}

		/// <summary>
		/// A Guid value is inferred as UniqueIdentifier.
		/// </summary>
		public static void AddGuidToCommand(SqlCommand sqlCommand, string paramName, Guid val)
		{
			sqlCommand.Parameters.Add(paramName, val); 
		}
		public static void AddInt32ToCommand(SqlCommand sqlCommand, string paramName, Int32 val)
		{
			sqlCommand.Parameters.Add(paramName, val); 
		}

		/// <summary>
		/// A long value is inferred as BigInt.
		/// </summary>
		public static void AddInt64ToCommand(SqlCommand sqlCommand, string paramName, Int64 val)
		{
			sqlCommand.Parameters.Add(paramName, val); 
		}

		public static void AddByteToCommand(SqlCommand sqlCommand, string paramName, byte val)
		{
			sqlCommand.Parameters.Add(paramName, val); 
		}
		#endregion

		#region XamlInt

		/// <summary>
		/// Same body as GetInt32FromDbCol under a lower-case name.
		/// </summary>
		public static int GetintFromDbCol(SqlDataReader reader, string columnName)
		{
			int ordinal = reader.GetOrdinal( columnName );
			return reader.GetInt32( ordinal );
		}
		/// <summary>
		/// Same body as AddIntegerToCommand.
		/// </summary>
		public static void AddintToCommand(SqlCommand sqlCommand, string paramName, int val)
		{
			sqlCommand.Parameters.Add(paramName, val); 
		}
		#endregion

		#region DateTime
		
		/// <summary>
		/// Both date writers add the DateTime unchanged, inferred as SqlDbType.DateTime, so any
		/// time of day is sent as well.
		/// </summary>
		public static void AddDateToCommand(SqlCommand sqlCommand, string paramName, DateTime val)
		{
			sqlCommand.Parameters.Add(paramName, val);
		}

		public static void AddDateTimeToCommand(SqlCommand sqlCommand, string paramName, DateTime val)
		{
			sqlCommand.Parameters.Add(paramName, val);
		}

		/// <summary>
		/// Delegates to GetDateTimeFromDbCol, so the time of day is kept and nothing is truncated
		/// to midnight.
		/// </summary>
		public static DateTime GetDateFromDbCol(SqlDataReader reader, string columnName)
		{
			return GetDateTimeFromDbCol(reader, columnName);
		}
		
		public static DateTime GetDateTimeFromDbCol(SqlDataReader reader, string columnName)
		{
			int ordinal = reader.GetOrdinal(columnName);
			return reader.GetDateTime(ordinal);
		}
		#endregion DateTime

		#region NullableDateTime

		/// <summary>
		/// Reads through GetDateTime, so a SQL date value arrives as a DateTime at midnight; SQL
		/// NULL gives null.
		/// </summary>
		public static NullableDate GetNullableDateFromDbCol(SqlDataReader reader, string columnName)
		{
			int ordinal = reader.GetOrdinal( columnName );
			if ( ! reader.IsDBNull(ordinal) )
			{
				return new NullableDate( reader.GetDateTime( ordinal ) );
			}
			else
			{
				return null;
			}
		}
		/// <summary>
		/// Null wrapper becomes DBNull.Value; otherwise the wrapped value goes through type
		/// inference.
		/// </summary>
		public static void AddNullableDateToCommand(SqlCommand sqlCommand, string paramName, NullableDate val)
		{
			if ( val == null )
			{
				sqlCommand.Parameters.Add(paramName, DBNull.Value);  
			}       
			else
			{
				sqlCommand.Parameters.Add(paramName, val.Value);  
			}
		}

		/// <summary>
		/// Same read as GetNullableDateFromDbCol, wrapped in NullableDateTime instead.
		/// </summary>
		public static NullableDateTime GetNullableDateTimeFromDbCol(SqlDataReader reader, string columnName)
		{
			int ordinal = reader.GetOrdinal( columnName );
			if ( ! reader.IsDBNull(ordinal) )
			{
				return new NullableDateTime( reader.GetDateTime( ordinal ) );
			}
			else
			{
				return null;
			}
		}

		/// <summary>
		/// Mirrors AddNullableDateToCommand for NullableDateTime.
		/// </summary>
		public static void AddNullableDateTimeToCommand(SqlCommand sqlCommand, string paramName, NullableDateTime val)
		{
			if ( val == null )
			{
				sqlCommand.Parameters.Add(paramName, DBNull.Value);  
			}       
			else
			{
				sqlCommand.Parameters.Add(paramName, val.Value);  
			}
		}
		#endregion NullableDateTime

		#region Bool
		 
		/// <summary>
		/// Lower-case alias of GetBooleanFromDbCol; a SQL NULL throws.
		/// </summary>
		public static bool GetboolFromDbCol(SqlDataReader reader, string columnName)
		{
			return GetBooleanFromDbCol(reader, columnName);
		}
		public static bool GetBooleanFromDbCol(SqlDataReader reader, string columnName)
		{
			int ordinal = reader.GetOrdinal( columnName );
			// GetBoolean requires a bit column.
			return reader.GetBoolean( ordinal );
		}

		/// <summary>
		/// Alias of AddBooleanToCommand; a bool value is inferred as SqlDbType.Bit.
		/// </summary>
		public static void AddboolToCommand(SqlCommand sqlCommand, string paramName, bool val)
		{
			AddBooleanToCommand(sqlCommand, paramName, val);
		}

		public static void AddBooleanToCommand(SqlCommand sqlCommand, string paramName, bool val)
		{
			sqlCommand.Parameters.Add(paramName, val); 
		}
		#endregion Bool

		#region NullableDouble

		/// <summary>
		/// Returns null for SQL NULL, otherwise the GetDouble result wrapped in NullableDouble.
		/// </summary>
		public static NullableDouble GetNullableDoubleFromDbCol(SqlDataReader reader, string columnName)
		{
			int ordinal = reader.GetOrdinal( columnName );
			if ( ! reader.IsDBNull(ordinal) )
			{
				return new NullableDouble( reader.GetDouble( ordinal ) );
			}
			else
			{
				return null;
			}
		}
		#endregion Double

		#region NullableDecimal

		/// <summary>
		/// Returns null for SQL NULL, otherwise the GetDecimal result wrapped in NullableDecimal.
		/// </summary>
		public static NullableDecimal GetNullableDecimalFromDbCol(SqlDataReader reader, string columnName)
		{
			int ordinal = reader.GetOrdinal( columnName );
			if ( ! reader.IsDBNull(ordinal) )
			{
				return new NullableDecimal( reader.GetDecimal( ordinal ) );
			}
			else
			{
				return null;
			}
		}
		#endregion Decimal

		#region Decimal

		/// <summary>
		/// A SQL NULL throws here; GetNullableDecimalFromDbCol handles nullable columns.
		/// </summary>
		public static decimal GetDecimalFromDbCol(SqlDataReader reader, string columnName)
		{
			int ordinal = reader.GetOrdinal( columnName );
			return reader.GetDecimal( ordinal );
		}
		#endregion Decimal

		#region Float

		/// <summary>
		/// GetFloat reads a SQL real column as a .NET float.
		/// </summary>
		public static float GetSingleFromDbCol(SqlDataReader reader, string columnName)
		{
			int ordinal = reader.GetOrdinal( columnName );
			return reader.GetFloat( ordinal );
		}
		#endregion Float

		#region Int16

		public static Int16 GetInt16FromDbCol(SqlDataReader reader, string columnName)
		{
			int ordinal = reader.GetOrdinal( columnName );
			return reader.GetInt16( ordinal );
		}
		#endregion Int16

		#region Guid

		/// <summary>
		/// GetGuid requires a uniqueidentifier column.
		/// </summary>
		public static Guid GetGuidFromDbCol(SqlDataReader reader, string columnName)
		{
			int ordinal = reader.GetOrdinal( columnName );
			return reader.GetGuid( ordinal );
		}
		#endregion Guid


		#region NullableSingle

		/// <summary>
		/// Returns null for SQL NULL, otherwise the GetFloat result wrapped in NullableSingle.
		/// </summary>
		public static NullableSingle GetNullableSingleFromDbCol(SqlDataReader reader, string columnName)
		{
			int ordinal = reader.GetOrdinal( columnName );
			if ( ! reader.IsDBNull(ordinal) )
			{
				return new NullableSingle( reader.GetFloat( ordinal ) );
			}
			else
			{
				return null;
			}
		}
		#endregion NullableSingle
		#region NullableInt16

		/// <summary>
		/// This getter and the Int32 and Int64 ones below read the same way as the Short, Int and
		/// Long getters above; only the wrapper types they return differ.
		/// </summary>
		public static NullableInt16 GetNullableInt16FromDbCol(SqlDataReader reader, string columnName)
		{
			int ordinal = reader.GetOrdinal( columnName );
			if ( ! reader.IsDBNull(ordinal) )
			{
				return new NullableInt16( reader.GetInt16( ordinal ) );
			}
			else
			{
				return null;
			}
		}

		public static NullableInt32 GetNullableInt32FromDbCol(SqlDataReader reader, string columnName)
		{
			int ordinal = reader.GetOrdinal( columnName );
			if ( ! reader.IsDBNull(ordinal) )
			{
				return new NullableInt32( reader.GetInt32( ordinal ) );
			}
			else
			{
				return null;
			}
		}

		public static NullableInt64 GetNullableInt64FromDbCol(SqlDataReader reader, string columnName)
		{
			int ordinal = reader.GetOrdinal( columnName );
			if ( ! reader.IsDBNull(ordinal) )
			{
				return new NullableInt64( reader.GetInt64( ordinal ) );
			}
			else
			{
				return null;
			}
		}
		
		#endregion NullableInt16

		#region NullableByte

		/// <summary>
		/// Null for SQL NULL, otherwise the GetByte result wrapped; the column must be tinyint.
		/// </summary>
		public static NullableByte GetNullableByteFromDbCol(SqlDataReader reader, string columnName)
		{
			int ordinal = reader.GetOrdinal( columnName );
			if ( ! reader.IsDBNull(ordinal) )
			{
				return new NullableByte( reader.GetByte( ordinal ) );
			}
			else
			{
				return null;
			}
		}
		#endregion NullableByte

		#region NullableGuid

		/// <summary>
		/// Null for SQL NULL, otherwise the GetGuid result wrapped.
		/// </summary>
		public static NullableGuid GetNullableGuidFromDbCol(SqlDataReader reader, string columnName)
		{
			int ordinal = reader.GetOrdinal( columnName );
			if ( ! reader.IsDBNull(ordinal) )
			{
				return new NullableGuid( reader.GetGuid( ordinal ) );
			}
			else
			{
				return null;
			}
		}
		#endregion NullableGuid


		#region NullableBool

		/// <summary>
		/// Null for SQL NULL, otherwise the GetBoolean result wrapped.
		/// </summary>
		public static NullableBoolean GetNullableBooleanFromDbCol(SqlDataReader reader, string columnName)
		{
			int ordinal = reader.GetOrdinal( columnName );
			if ( ! reader.IsDBNull(ordinal) )
			{
				return new NullableBoolean ( reader.GetBoolean( ordinal ) );
			}
			else
			{
				return null;
			}
		}
		#endregion Bool

		#region NullableDouble
		/// <summary>
		/// Null wrapper becomes DBNull.Value; a wrapped double is inferred as SqlDbType.Float.
		/// </summary>
		public static void AddNullableDoubleToCommand(SqlCommand sqlCommand, string paramName, NullableDouble val)
		{
			if ( val == null )
			{
				sqlCommand.Parameters.Add(paramName, DBNull.Value);  
			}       
			else
			{
				sqlCommand.Parameters.Add(paramName, val.Value);  
			}
		}
		#endregion Double

		#region NullableBoolean
		/// <summary>
		/// Null wrapper becomes DBNull.Value; a wrapped bool is inferred as Bit.
		/// </summary>
		public static void AddNullableBooleanToCommand(SqlCommand sqlCommand, string paramName, NullableBoolean val)
		{
			if ( val == null )
			{
				sqlCommand.Parameters.Add(paramName, DBNull.Value);  
			}       
			else
			{
				sqlCommand.Parameters.Add(paramName, val.Value);  
			}
		}
		#endregion NullableBoolean

		#region NullableDecimal
		/// <summary>
		/// Both branches fix SqlDbType.Decimal, so a null and a non-null value reach the server as
		/// the same parameter type.
		/// </summary>
		public static void AddNullableDecimalToCommand(SqlCommand sqlCommand, string paramName, NullableDecimal val)
		{
			if ( val == null )
			{
				SqlParameter param = new SqlParameter(paramName, SqlDbType.Decimal);
				param.Value = DBNull.Value;
				sqlCommand.Parameters.Add(param);  
			}       
			else
			{
				SqlParameter param = new SqlParameter(paramName, SqlDbType.Decimal);
				param.Value = val.Value;
				sqlCommand.Parameters.Add(param);  
			}
		}
		#endregion Decimal

		#region NullableSingle

		/// <summary>
		/// Null wrapper becomes DBNull.Value; a wrapped float is inferred as Real.
		/// </summary>
		public static void AddNullableSingleToCommand(SqlCommand sqlCommand, string paramName, NullableSingle val)
		{
			if ( val == null )
			{
				sqlCommand.Parameters.Add(paramName, DBNull.Value);  
			}       
			else
			{
				sqlCommand.Parameters.Add(paramName, val.Value);  
			}
		}
		#endregion NullableSingle

		#region NullableInt16

		/// <summary>
		/// Null wrapper becomes DBNull.Value; a wrapped short is inferred as SmallInt.
		/// </summary>
		public static void AddNullableInt16ToCommand(SqlCommand sqlCommand, string paramName, NullableInt16 val)
		{
			if ( val == null )
			{
				sqlCommand.Parameters.Add(paramName, DBNull.Value);  
			}       
			else
			{
				sqlCommand.Parameters.Add(paramName, val.Value);  
			}
		}
		#endregion NullableInt16

		#region NullableByte

		/// <summary>
		/// Null wrapper becomes DBNull.Value; otherwise the type is inferred from the wrapped byte.
		/// </summary>
		public static void AddNullableByteToCommand(SqlCommand sqlCommand, string paramName, NullableByte val)
		{
			if ( val == null )
			{
				sqlCommand.Parameters.Add(paramName, DBNull.Value);  
			}       
			else
			{
				sqlCommand.Parameters.Add(paramName, val.Value);  
			}
		}
		#endregion NullableByte

		#region AddTinyInt
		/// <summary>
		/// Takes the same NullableByte as AddNullableByteToCommand, but fixes TinyInt on both
		/// branches instead of inferring it.
		/// </summary>
		public static void AddTinyIntToCommand(SqlCommand sqlCommand, string paramName, NullableByte val)
		{
			if ( val == null )
			{
				SqlParameter param = new SqlParameter(paramName, SqlDbType.TinyInt);
				param.Value = DBNull.Value;
				sqlCommand.Parameters.Add(param);  
			}       
			else
			{
				SqlParameter param = new SqlParameter(paramName, SqlDbType.TinyInt);
				param.Value = val.Value;
				sqlCommand.Parameters.Add(param);  
			}
		}
		#endregion

		#region AddBinary
		/// <summary>
		/// Fixes SqlDbType.Binary on both branches, so the parameter type does not change when the
		/// array is null.
		/// </summary>
		public static void AddBinaryToCommand(SqlCommand sqlCommand, string paramName, byte[] val)
		{
			if ( val == null )
			{
				SqlParameter param = new SqlParameter(paramName, SqlDbType.Binary);
				param.Value = DBNull.Value;
				sqlCommand.Parameters.Add(param);  
			}       
			else
			{
				SqlParameter param = new SqlParameter(paramName, SqlDbType.Binary);
				param.Value = val;
				sqlCommand.Parameters.Add(param);  
			}
		}
		#endregion

		#region AddVarBinary
		/// <summary>
		/// Same as AddBinaryToCommand, but typed VarBinary.
		/// </summary>
		public static void AddVarBinaryToCommand(SqlCommand sqlCommand, string paramName, byte[] val)
		{
			if ( val == null )
			{
				SqlParameter param = new SqlParameter(paramName, SqlDbType.VarBinary);
				param.Value = DBNull.Value;
				sqlCommand.Parameters.Add(param);  
			}       
			else
			{
				SqlParameter param = new SqlParameter(paramName, SqlDbType.VarBinary);
				param.Value = val;
				sqlCommand.Parameters.Add(param);  
			}
		}
		#endregion

		#region NullableGuid

		/// <summary>
		/// Null wrapper becomes DBNull.Value; a wrapped Guid is inferred as UniqueIdentifier.
		/// </summary>
		public static void AddNullableGuidToCommand(SqlCommand sqlCommand, string paramName, NullableGuid val)
		{
			if ( val == null )
			{
				sqlCommand.Parameters.Add(paramName, DBNull.Value);  
			}       
			else
			{
				sqlCommand.Parameters.Add(paramName, val.Value);  
			}
		}
		#endregion NullableGuid

		#region NullableInt64

		/// <summary>
		/// Null wrapper becomes DBNull.Value; a wrapped long is inferred as BigInt.
		/// </summary>
		public static void AddNullableInt64ToCommand(SqlCommand sqlCommand, string paramName, NullableInt64 val)
		{
			if ( val == null )
			{
				sqlCommand.Parameters.Add(paramName, DBNull.Value);  
			}       
			else
			{
				sqlCommand.Parameters.Add(paramName, val.Value);  
			}
		}
		#endregion NullableInt64

		#region Object

		/// <summary>
		/// Infers the parameter type from the runtime type of val; only a C# null is mapped, and a
		/// DBNull.Value passed in goes through the else branch unchanged.
		/// </summary>
		public static void AddObjectToCommand(SqlCommand sqlCommand, string paramName, object val)
		{
			if ( val == null )
			{
				sqlCommand.Parameters.Add(paramName, DBNull.Value);  
			}       
			else
			{
				sqlCommand.Parameters.Add(paramName, val);  
			}
		}
		#endregion Object

		#region Double

		/// <summary>
		/// GetDouble requires a float column; a SQL NULL throws.
		/// </summary>
		public static double GetDoubleFromDbCol(SqlDataReader reader, string columnName)
		{
			int ordinal = reader.GetOrdinal( columnName );
			return reader.GetDouble( ordinal );
		}
		#endregion Double

		#region NullableDouble

		/// <summary>
		/// A double is inferred as SqlDbType.Float.
		/// </summary>
		public static void AddDoubleToCommand(SqlCommand sqlCommand, string paramName, Double val)
		{
			sqlCommand.Parameters.Add(paramName, val);
		}
		#endregion Double
		
	}
}
