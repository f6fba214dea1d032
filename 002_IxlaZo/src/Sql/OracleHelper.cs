/*
 * Converts between Oracle columns and .NET values in both directions. Getters look a column up by
 * name in the current row of an OracleDataReader and read it with the matching typed accessor.
 * Adders append a named parameter to an OracleCommand's parameter collection. Getters that return
 * an IxlaZo.Common nullable wrapper check IsDBNull first and return null for a database NULL; the
 * plain getters skip that check and pass a NULL straight to the reader accessor. Adders that take
 * a wrapper, string, byte array or object turn a C# null into DBNull.Value, and the reader must
 * already be positioned on a row before any getter runs.
 */
using System;
using System.Data;
using System.Data.OracleClient;
using IxlaZo.Common;
using System.Text;


namespace IxlaZo.Sql
{
    /// <summary>
    /// Helper methods for reading values from and adding parameters to Oracle commands.
    /// </summary>
    public class OracleHelper
    {
        #region Getters and Setters: Var Size Types
        #region string
        /// <summary>
        /// Returns null for a database NULL instead of letting GetString see it; any other value
        /// comes back from the reader's string accessor.
        /// </summary>
        public static string GetStringFromDbCol(OracleDataReader reader, string columnName) 
        {
            // GetOrdinal resolves the name on every call, so an unknown column name throws here
            // before IsDBNull is reached.
            int ordinal = reader.GetOrdinal(columnName);
            if (!reader.IsDBNull(ordinal))
            {
                return reader.GetString(ordinal);
            }
            return null;
        }

        /// <summary>
        /// A null string is bound as DBNull.Value, so the command sends SQL NULL; a non-null string
        /// is added as given and the provider infers its type.
        /// </summary>
        public static void AddStringToCommand(OracleCommand oracleCommand, string paramName, string stringValue)
        {
            if (stringValue == null)
                oracleCommand.Parameters.Add(paramName, System.DBNull.Value);
            else
                oracleCommand.Parameters.Add(paramName, stringValue);
        }
        #endregion
        #region byte[]        

        /// <summary>
        /// Reads a binary column in two passes, first sizing and then copying, and returns null for
        /// a database NULL.
        /// </summary>
        public static byte[] GetByteArrayFromDbCol(OracleDataReader reader, string columnName)
        {
            int ordinal = reader.GetOrdinal(columnName);
            if (!reader.IsDBNull(ordinal))
            {
                // With a null buffer, GetBytes returns the field's length instead of copying, so
                // this first call only sizes the array.
                long dataSize = reader.GetBytes(ordinal, 0, null, 0, Int32.MaxValue);
                byte[] buffer = new byte[dataSize];
                // The second pass copies the field from offset 0 into the sized buffer; for a
                // 10-byte column, dataSize is 10 and all 10 bytes land in buffer[0] through
                // buffer[9].
                reader.GetBytes(ordinal, 0, buffer, 0, (int)dataSize);
                return buffer;
            }
            return null;            
        }

        /// <summary>
        /// Binds the array as given, or DBNull.Value when it is null; neither branch sets an Oracle
        /// type, so the provider picks one from the value.
        /// </summary>
        public static void AddByteArrayToCommand(OracleCommand oracleCommand, string paramName, byte[] val)
        {
            if (val == null)
            {
                oracleCommand.Parameters.Add(paramName, System.DBNull.Value);                
            }
            else
            {
                oracleCommand.Parameters.Add(paramName, val);                
            }
        }
        /// <summary>
        /// Only the NULL branch declares a type: a null value becomes a parameter explicitly typed
        /// OracleType.Timestamp holding DBNull, while a non-null array is added by name and value
        /// like AddByteArrayToCommand.
        /// </summary>
        public static void AddTimestampToCommand(OracleCommand oracleCommand, string paramName, byte[] val)
        {
            if (val == null)
            {
                // Building the parameter with OracleType.Timestamp gives the NULL an explicit
                // Oracle type, which the name-and-value Add overload in the other branch does not
                // supply.
                OracleParameter param = new OracleParameter(paramName, OracleType.Timestamp);
                param.Value = System.DBNull.Value;
                oracleCommand.Parameters.Add(param);
            }
            else
            {
                oracleCommand.Parameters.Add(paramName, val);
            }
        }
        #endregion
        #region Object
        /// <summary>
        /// Returns the value boxed by GetValue, or a plain null rather than DBNull.Value for a
        /// database NULL, so callers can test the result with == null.
        /// </summary>
        public static object GetObjectFromDbCol(OracleDataReader reader, string columnName)
        {
            int ordinal = reader.GetOrdinal(columnName);
            if (!reader.IsDBNull(ordinal))
            {
                return reader.GetValue(ordinal);
            }
            return null;
        }
        #endregion
        #endregion

        #region Getters and Setters: Integer
        #region NullableInt
        /// <summary>
        /// Reads an integer column through GetInt32 and wraps it; a database NULL yields a null
        /// reference, not an empty wrapper.
        /// </summary>
        public static IxlaZo.Common.NullableInt GetNullableIntFromDbCol(OracleDataReader reader, string columnName)
        {
            int ordinal = reader.GetOrdinal(columnName);
            if (!reader.IsDBNull(ordinal))
            {
                return new IxlaZo.Common.NullableInt(reader.GetInt32(ordinal));
            }
            return null;
        }

        /// <summary>
        /// Reads val.Value only for a non-null wrapper, so the unwrap never runs on null; a null
        /// wrapper becomes DBNull.Value. This mirrors GetNullableIntFromDbCol.
        /// </summary>
        public static void AddNullableIntToCommand(OracleCommand oracleCommand, string paramName, NullableInt val)
        {
            if (val == null)
                oracleCommand.Parameters.Add(paramName, System.DBNull.Value);
            else
                oracleCommand.Parameters.Add(paramName, val.Value);
        }
        #endregion
        #region NullableInteger
        /// <summary>
        /// Same pattern as GetNullableIntFromDbCol, also through GetInt32, but it builds a
        /// NullableInteger.
        /// </summary>
        public static IxlaZo.Common.NullableInteger GetNullableIntegerFromDbCol(OracleDataReader reader, string columnName)
        {
            int ordinal = reader.GetOrdinal(columnName);
            if (!reader.IsDBNull(ordinal))
            {
                return new IxlaZo.Common.NullableInteger(reader.GetInt32(ordinal));
            }
            return null;
        }

        public static void AddNullableIntegerToCommand(OracleCommand oracleCommand, string paramName, NullableInteger val)
        {
            if (val == null)
                oracleCommand.Parameters.Add(paramName, System.DBNull.Value);
            else
                oracleCommand.Parameters.Add(paramName, val.Value);
        }
        #endregion
        #region NullableLong

        /// <summary>
        /// Reads through GetInt64 and wraps the result; a NULL column maps to a null reference.
        /// </summary>
        public static IxlaZo.Common.NullableLong GetNullableLongFromDbCol(OracleDataReader reader, string columnName)
        {
            int ordinal = reader.GetOrdinal(columnName);
            if (!reader.IsDBNull(ordinal))
            {
                return new IxlaZo.Common.NullableLong(reader.GetInt64(ordinal));
            }
            return null;
        }

        public static void AddNullableLongToCommand(OracleCommand oracleCommand, string paramName, NullableLong val)
        {
            if (val == null)
                oracleCommand.Parameters.Add(paramName, System.DBNull.Value);
            else
                oracleCommand.Parameters.Add(paramName, val.Value);
        }
        #endregion
        #region NullableShort
        /// <summary>
        /// Reads through GetInt16 and wraps the result; a NULL column maps to a null reference.
        /// </summary>
        public static IxlaZo.Common.NullableShort GetNullableShortFromDbCol(OracleDataReader reader, string columnName)
        {
            int ordinal = reader.GetOrdinal(columnName);
            if (!reader.IsDBNull(ordinal))
            {
                return new IxlaZo.Common.NullableShort(reader.GetInt16(ordinal));
            }
            return null;
        }

        public static void AddNullableShortToCommand(OracleCommand oracleCommand, string paramName, NullableShort val)
        {
            if (val == null)
                oracleCommand.Parameters.Add(paramName, System.DBNull.Value);
            else
                oracleCommand.Parameters.Add(paramName, val.Value);
        }
        #endregion
        #region integer
        ///<summary>
        ///calls reader.GetInt32());
        ///</summary>
        public static int GetIntegerFromDbCol(OracleDataReader reader, string columnName)
        {
            // No IsDBNull check here, so a NULL column reaches GetInt32 directly; use
            // GetNullableIntFromDbCol or GetNullableInt32FromDbCol where the column allows NULL.
            int ordinal = reader.GetOrdinal(columnName);
            return reader.GetInt32(ordinal);
        }
        ///<summary>
        ///calls reader.GetInt32());
        ///</summary>
        public static int GetInt32FromDbCol(OracleDataReader reader, string columnName)
        {
            // Delegates to GetIntegerFromDbCol, so both names read the column the same way.
            return GetIntegerFromDbCol(reader, columnName);
        }
        ///<summary>
        ///calls reader.GetInt64());
        ///</summary>
        public static long GetInt64FromDbCol(OracleDataReader reader, string columnName)
        {
            // Like the Int32 getter, this reads without a NULL check.
            int ordinal = reader.GetOrdinal(columnName);
            return reader.GetInt64(ordinal);
        }

        /// <summary>
        /// calls reader.GetByte()
        /// </summary>
        public static byte GetByteFromDbCol(OracleDataReader reader, string columnName)
        {
            // Reads a single byte value through GetByte, with no NULL check.
            int ordinal = reader.GetOrdinal(columnName);
            return reader.GetByte(ordinal);
        }

        /// <summary>
        /// A value-type argument cannot be null, so the non-nullable adders bind it directly with
        /// no DBNull branch; the int is boxed into the object overload and the provider infers the
        /// Oracle type.
        /// </summary>
        public static void AddIntegerToCommand(OracleCommand oracleCommand, string paramName, int val)
        {
            oracleCommand.Parameters.Add(paramName, val);
        }
        public static void AddDecimalToCommand(OracleCommand oracleCommand, string paramName, decimal val)
        {
            oracleCommand.Parameters.Add(paramName, val);
        }
        public static void AddSingleToCommand(OracleCommand oracleCommand, string paramName, float val)
        {
            oracleCommand.Parameters.Add(paramName, val);
        }
        public static void AddInt16ToCommand(OracleCommand oracleCommand, string paramName, short val)
        {
            oracleCommand.Parameters.Add(paramName, val);
        }
        public static void AddGuidToCommand(OracleCommand oracleCommand, string paramName, Guid val)
        {
            oracleCommand.Parameters.Add(paramName, val);
        }
        /// <summary>
        /// Forwards to AddIntegerToCommand; AddintToCommand further down binds an int the same way
        /// directly.
        /// </summary>
        public static void AddInt32ToCommand(OracleCommand oracleCommand, string paramName, int val)
        {
            AddIntegerToCommand(oracleCommand, paramName, val);
        }
        /// <summary>
        /// calls oracleCommand.Parameter.Add(paramName,val);
        /// </summary>
        public static void AddInt64ToCommand(OracleCommand oracleCommand, string paramName, Int64 val)
        {
            oracleCommand.Parameters.Add(paramName, val);
        }

        public static void AddByteToCommand(OracleCommand oracleCommand, string paramName, byte val)
        {
            oracleCommand.Parameters.Add(paramName, val);
        }
        #endregion

        #region int
        /// <summary>
        /// calls reader.GetInt32() 
        /// </summary>
        public static int GetintFromDbCol(OracleDataReader reader, string columnName)
        {
            // Same lookup and GetInt32 call as GetIntegerFromDbCol, under the name of the C#
            // keyword.
            int ordinal = reader.GetOrdinal(columnName);
            return reader.GetInt32(ordinal);
        }


        /// <summary>
        /// Adds the int by name and value, exactly as AddIntegerToCommand does.
        /// </summary>
        public static void AddintToCommand(OracleCommand oracleCommand, string paramName, int val)
        {
            oracleCommand.Parameters.Add(paramName, val);
        }

        #endregion
        #endregion

        #region Getters and Setters: DateTime
        #region DateTime
        /// <summary>
        /// Binds the full DateTime with its time of day; nothing here truncates it to a date, so
        /// this and AddDateTimeToCommand add identical parameters.
        /// </summary>
        public static void AddDateToCommand(OracleCommand oracleCommand, string paramName, DateTime val)
        {
            oracleCommand.Parameters.Add(paramName, val);
        }

        public static void AddDateTimeToCommand(OracleCommand oracleCommand, string paramName, DateTime val)
        {
            oracleCommand.Parameters.Add(paramName, val);
        }


        /// <summary>
        /// calls reader.GetDateTime(ordinal));
        /// </summary>
        public static DateTime GetDateFromDbCol(OracleDataReader reader, string columnName)
        {
            // Returns the value from GetDateTimeFromDbCol unchanged, so any time part read from
            // the column is kept.
            return GetDateTimeFromDbCol(reader, columnName);
        }
        public static DateTime GetDateTimeFromDbCol(OracleDataReader reader, string columnName)
        {
            int ordinal = reader.GetOrdinal(columnName);
            // GetDateTime is called with no NULL check; use GetNullableDateFromDbCol or
            // GetNullableDateTimeFromDbCol for nullable columns.
            return reader.GetDateTime(ordinal);
        }
        #endregion
        #region NullableDate
        /// <summary>
        /// Reads the column with GetDateTime and wraps it with the time part included; a NULL
        /// column maps to a null reference.
        /// </summary>
        public static IxlaZo.Common.NullableDate GetNullableDateFromDbCol(OracleDataReader reader, string columnName)
        {
            int ordinal = reader.GetOrdinal(columnName);
            if (!reader.IsDBNull(ordinal))
            {
                return new IxlaZo.Common.NullableDate(reader.GetDateTime(ordinal));
            }
            return null;
        }

        /// <summary>
        /// A null wrapper becomes DBNull.Value; otherwise the DateTime held in val.Value is bound
        /// as is.
        /// </summary>
        public static void AddNullableDateToCommand(OracleCommand oracleCommand, string paramName, NullableDate val)
        {
            if (val == null)
                oracleCommand.Parameters.Add(paramName, System.DBNull.Value);
            else
                oracleCommand.Parameters.Add(paramName, val.Value);
        }
        #endregion

        #region NullableDateTime
        /// <summary>
        /// Same read as GetNullableDateFromDbCol, but it returns a NullableDateTime wrapper.
        /// </summary>
        public static IxlaZo.Common.NullableDateTime GetNullableDateTimeFromDbCol(OracleDataReader reader, string columnName)
        {
            int ordinal = reader.GetOrdinal(columnName);
            if (!reader.IsDBNull(ordinal))
            {
                return new IxlaZo.Common.NullableDateTime(reader.GetDateTime(ordinal));
            }
            return null;
        }

        public static void AddNullableDateTimeToCommand(OracleCommand oracleCommand, string paramName, NullableDateTime val)
        {
            if (val == null)
                oracleCommand.Parameters.Add(paramName, System.DBNull.Value);
            else
                oracleCommand.Parameters.Add(paramName, val.Value);
        }
        #endregion
        #endregion

        #region Getters and Setters: Bool
        #region bool
        /// <summary>
        /// Calls GetBooleanFromDbCol
        /// </summary>
        public static bool GetboolFromDbCol(OracleDataReader reader, string columnName)
        {
            // Delegates to GetBooleanFromDbCol, so the lowercase name and the full name give the
            // same result.
            return GetBooleanFromDbCol(reader, columnName);
        }
        /// <summary>
        /// calls reader.GetBoolean
        /// </summary>
        public static bool GetBooleanFromDbCol(OracleDataReader reader, string columnName)
        {
            // GetBoolean is called without a NULL check, so a column that allows NULL should go
            // through GetNullableBooleanFromDbCol.
            int ordinal = reader.GetOrdinal(columnName);
            return reader.GetBoolean(ordinal);
        }
        public static void AddboolToCommand(OracleCommand oracleCommand, string paramName, bool val)
        {
            // Forwards to AddBooleanToCommand, which binds the bool directly.
            AddBooleanToCommand(oracleCommand, paramName, val);
        }


        public static void AddBooleanToCommand(OracleCommand oracleCommand, string paramName, bool val)
        {
            oracleCommand.Parameters.Add(paramName, val);
        }
        #endregion
        #endregion

        #region Getters and Setters: Floating Point
        #region double
        /// <summary>
        /// Reads through GetDouble and wraps the result; a NULL column maps to a null reference.
        /// </summary>
        public static IxlaZo.Common.NullableDouble GetNullableDoubleFromDbCol(OracleDataReader reader, string columnName)
        {
            int ordinal = reader.GetOrdinal(columnName);
            if (!reader.IsDBNull(ordinal))
            {
                return new IxlaZo.Common.NullableDouble(reader.GetDouble(ordinal));
            }
            return null;
        }


        /// <summary>
        /// Reads through GetDecimal and wraps the result; AddNullableDecimalToCommand is the
        /// matching adder.
        /// </summary>
        public static IxlaZo.Common.NullableDecimal GetNullableDecimalFromDbCol(OracleDataReader reader, string columnName)
        {
            int ordinal = reader.GetOrdinal(columnName);
            if (!reader.IsDBNull(ordinal))
            {
                return new IxlaZo.Common.NullableDecimal(reader.GetDecimal(ordinal));
            }
            return null;
        }

        /// <summary>
        /// The plain decimal, float, short and Guid getters that follow all skip IsDBNull and call
        /// the typed accessor directly.
        /// </summary>
        public static decimal GetDecimalFromDbCol(OracleDataReader reader, string columnName)
        {
            int ordinal = reader.GetOrdinal(columnName);
            return reader.GetDecimal(ordinal);
        }

        public static float GetSingleFromDbCol(OracleDataReader reader, string columnName)
        {
            int ordinal = reader.GetOrdinal(columnName);
            return reader.GetFloat(ordinal);
        }


        public static short GetInt16FromDbCol(OracleDataReader reader, string columnName)
        {
            int ordinal = reader.GetOrdinal(columnName);
            return reader.GetInt16(ordinal);
        }

        /// <summary>
        /// Reads the column through the reader's GetGuid accessor, with no NULL check.
        /// </summary>
        public static Guid GetGuidFromDbCol(OracleDataReader reader, string columnName)
        {
            int ordinal = reader.GetOrdinal(columnName);
            return reader.GetGuid(ordinal);
        }

        /// <summary>
        /// Reads through GetFloat, the reader's single-precision accessor, and returns null for a
        /// NULL column.
        /// </summary>
        public static IxlaZo.Common.NullableSingle GetNullableSingleFromDbCol(OracleDataReader reader, string columnName)
        {
            int ordinal = reader.GetOrdinal(columnName);
            if (!reader.IsDBNull(ordinal))
            {
                return new IxlaZo.Common.NullableSingle(reader.GetFloat(ordinal));
            }
            return null;
        }
        /// <summary>
        /// The Int16, Int32 and Int64 getters use the same accessors as the NullableShort,
        /// NullableInt and NullableLong getters, but return the wrappers named for the CLR widths.
        /// </summary>
        public static IxlaZo.Common.NullableInt16 GetNullableInt16FromDbCol(OracleDataReader reader, string columnName)
        {
            int ordinal = reader.GetOrdinal(columnName);
            if (!reader.IsDBNull(ordinal))
            {
                return new IxlaZo.Common.NullableInt16(reader.GetInt16(ordinal));
            }
            return null;
        }
        public static IxlaZo.Common.NullableInt32 GetNullableInt32FromDbCol(OracleDataReader reader, string columnName)
        {
            int ordinal = reader.GetOrdinal(columnName);
            if (!reader.IsDBNull(ordinal))
            {
                return new IxlaZo.Common.NullableInt32(reader.GetInt32(ordinal));
            }
            return null;
        }
        public static IxlaZo.Common.NullableInt64 GetNullableInt64FromDbCol(OracleDataReader reader, string columnName)
        {
            int ordinal = reader.GetOrdinal(columnName);
            if (!reader.IsDBNull(ordinal))
            {
                return new IxlaZo.Common.NullableInt64(reader.GetInt64(ordinal));
            }
            return null;
        }
        public static IxlaZo.Common.NullableByte GetNullableByteFromDbCol(OracleDataReader reader, string columnName)
        {
            int ordinal = reader.GetOrdinal(columnName);
            if (!reader.IsDBNull(ordinal))
            {
                return new IxlaZo.Common.NullableByte(reader.GetByte(ordinal));
            }
            return null;
        }
        public static IxlaZo.Common.NullableGuid GetNullableGuidFromDbCol(OracleDataReader reader, string columnName)
        {
            int ordinal = reader.GetOrdinal(columnName);
            if (!reader.IsDBNull(ordinal))
            {
                return new IxlaZo.Common.NullableGuid(reader.GetGuid(ordinal));
            }
            return null;
        }


        /// <summary>
        /// Reads through GetBoolean only after IsDBNull is false, so a NULL column returns null.
        /// </summary>
        public static IxlaZo.Common.NullableBoolean GetNullableBooleanFromDbCol(OracleDataReader reader, string columnName)
        {
            int ordinal = reader.GetOrdinal(columnName);
            if (!reader.IsDBNull(ordinal))
            {
                return new IxlaZo.Common.NullableBoolean(reader.GetBoolean(ordinal));
            }
            return null;
        }

        /// <summary>
        /// The nullable adders in this region share one rule: a null wrapper binds DBNull.Value,
        /// and otherwise val.Value is added for the provider to type.
        /// </summary>
        public static void AddNullableDoubleToCommand(OracleCommand oracleCommand, string paramName, NullableDouble val)
        {
            if (val == null)
                oracleCommand.Parameters.Add(paramName, System.DBNull.Value);
            else
                oracleCommand.Parameters.Add(paramName, val.Value);
        }
        public static void AddNullableBooleanToCommand(OracleCommand oracleCommand, string paramName, NullableBoolean val)
        {
            if (val == null)
                oracleCommand.Parameters.Add(paramName, System.DBNull.Value);
            else
                oracleCommand.Parameters.Add(paramName, val.Value);
        }
        /// <summary>
        /// Unlike the other nullable adders, both branches build the parameter explicitly as
        /// OracleType.Number, so the bound type stays NUMBER whether the value is NULL or set.
        /// </summary>
        public static void AddNullableDecimalToCommand(OracleCommand oracleCommand, string paramName, NullableDecimal val)
        {
            if (val == null)
            {
                // Both branches use the same constructor; only the assigned Value differs,
                // DBNull.Value here and the wrapped decimal below.
                OracleParameter param = new OracleParameter(paramName, OracleType.Number);
                param.Value = System.DBNull.Value;
                oracleCommand.Parameters.Add(param);
            }
            else
            {
                // The type is fixed before val.Value is assigned, so a wrapper holding 12.5m is
                // sent as a NUMBER parameter with the value 12.5.
                OracleParameter param = new OracleParameter(paramName, OracleType.Number);
                param.Value = val.Value; 
                oracleCommand.Parameters.Add(param);
            }
        }

        public static void AddNullableSingleToCommand(OracleCommand oracleCommand, string paramName, NullableSingle val)
        {
            if (val == null)
                oracleCommand.Parameters.Add(paramName, System.DBNull.Value);
            else
                oracleCommand.Parameters.Add(paramName, val.Value);
        }
        public static void AddNullableInt16ToCommand(OracleCommand oracleCommand, string paramName, NullableInt16 val)
        {
            if (val == null)
                oracleCommand.Parameters.Add(paramName, System.DBNull.Value);
            else
                oracleCommand.Parameters.Add(paramName, val.Value);
        }
        public static void AddNullableByteToCommand(OracleCommand oracleCommand, string paramName, NullableByte val)
        {
            if (val == null)
                oracleCommand.Parameters.Add(paramName, System.DBNull.Value);
            else
                oracleCommand.Parameters.Add(paramName, val.Value);
        }
        public static void AddNullableGuidToCommand(OracleCommand oracleCommand, string paramName, NullableGuid val)
        {
            if (val == null)
                oracleCommand.Parameters.Add(paramName, System.DBNull.Value);
            else
                oracleCommand.Parameters.Add(paramName, val.Value);
        }
        public static void AddNullableInt64ToCommand(OracleCommand oracleCommand, string paramName, NullableInt64 val)
        {
            if (val == null)
                oracleCommand.Parameters.Add(paramName, System.DBNull.Value);
            else
                oracleCommand.Parameters.Add(paramName, val.Value);
        }
        #endregion

        /// <summary>
        /// Accepts any value: a null reference becomes DBNull.Value, and anything else, including a
        /// DBNull.Value passed in, is added as is.
        /// </summary>
        public static void AddObjectToCommand(OracleCommand oracleCommand, string paramName, object val)
        {
            if (val == null)
                oracleCommand.Parameters.Add(paramName, System.DBNull.Value);
            else
                oracleCommand.Parameters.Add(paramName, val);
        }
        #region double
        /// <summary>
        /// No NULL check here; GetNullableDoubleFromDbCol handles nullable columns.
        /// </summary>
        public static double GetDoubleFromDbCol(OracleDataReader reader, string columnName)
        {
            int ordinal = reader.GetOrdinal(columnName);
            return reader.GetDouble(ordinal);
        }
        /// <summary>
        /// Binds the double directly and leaves the provider to choose the Oracle type from it.
        /// </summary>
        public static void AddDoubleToCommand(OracleCommand oracleCommand, string paramName, double val)
        {
            oracleCommand.Parameters.Add(paramName, val);
        }
        #endregion
        #endregion        
    }
}
