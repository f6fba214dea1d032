/*
 * Adds read and write helpers for System.Nullable<T> values, next to the wrapper-type helpers it
 * inherits from SqlHelper. Each getter finds the column ordinal by name, returns null for SQL NULL
 * and otherwise wraps the typed reader result. Each writer sends DBNull.Value for a value with no
 * content and otherwise calls AddWithValue, which infers the parameter type from the unwrapped
 * value. For the Decimal and Byte writers, the null branch builds a typed parameter instead.
 */
using System;

using System.Data.SqlClient;
using System.Data;

using IxlaZo.Common;


namespace IxlaZo.Sql
{
    /// <summary>
    /// Inherits every static helper of SqlHelper, so callers can reach both the wrapper-based and
    /// the Nullable&lt;T&gt;-based methods through this one class name.
    /// </summary>
    public class SqlHelper2 : SqlHelper
    {
        #region NullableOfInt16

        /// <summary>
        /// new Nullable&lt;short&gt;(x) equals the implicit conversion from short and gives
        /// HasValue true; a non-smallint column makes GetInt16 throw InvalidCastException.
        /// </summary>
        public static short? GetNullableOfInt16FromDbCol(SqlDataReader reader, string columnName)
        {
            int ordinal = reader.GetOrdinal(columnName);
            if (!reader.IsDBNull(ordinal))
            {
                return new Nullable<short>(reader.GetInt16(ordinal));
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// val == null on a Nullable&lt;T&gt; tests HasValue, so an empty value is sent as
        /// DBNull.Value; otherwise the unwrapped short is inferred as SmallInt.
        /// </summary>
        public static void AddNullableOfInt16ToCommand(SqlCommand sqlCommand, string paramName, short? val)
        {
            if (val == null)
            {
                sqlCommand.Parameters.AddWithValue(paramName, DBNull.Value);
            }
            else
            {
                sqlCommand.Parameters.AddWithValue(paramName, val.Value);
            }
        }

        #endregion NullableOfInt16

        #region NullableOfInt32

        /// <summary>
        /// Reads through GetInt32, so only a SQL int column is accepted; SQL NULL gives an int?
        /// without a value.
        /// </summary>
        public static int? GetNullableOfInt32FromDbCol(SqlDataReader reader, string columnName)
        {
            int ordinal = reader.GetOrdinal(columnName);
            if (!reader.IsDBNull(ordinal))
            {
                return new Nullable<int>(reader.GetInt32(ordinal));
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// An empty int? becomes DBNull.Value; otherwise the value is inferred as Int.
        /// </summary>
        public static void AddNullableOfInt32ToCommand(SqlCommand sqlCommand, string paramName, int? val)
        {
            if (val == null)
            {
                sqlCommand.Parameters.AddWithValue(paramName, DBNull.Value);
            }
            else
            {
                sqlCommand.Parameters.AddWithValue(paramName, val.Value);
            }
        }

        #endregion NullableOfInt32

        #region NullableOfInt64

        /// <summary>
        /// GetInt64 requires a bigint column; an int column is not widened.
        /// </summary>
        public static long? GetNullableOfInt64FromDbCol(SqlDataReader reader, string columnName)
        {
            int ordinal = reader.GetOrdinal(columnName);
            if (!reader.IsDBNull(ordinal))
            {
                return new Nullable<long>(reader.GetInt64(ordinal));
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// An empty long? becomes DBNull.Value; otherwise the value is inferred as BigInt.
        /// </summary>
        public static void AddNullableOfInt64ToCommand(SqlCommand sqlCommand, string paramName, long? val)
        {
            if (val == null)
            {
                sqlCommand.Parameters.AddWithValue(paramName, DBNull.Value);
            }
            else
            {
                sqlCommand.Parameters.AddWithValue(paramName, val.Value);
            }
        }
        #endregion NullableOfInt64

        #region  NullableOfDateTime

        /// <summary>
        /// Reads through GetDateTime, so a SQL date value arrives with a midnight time part.
        /// </summary>
        public static DateTime? GetNullableOfDateTimeFromDbCol(SqlDataReader reader, string columnName)
        {
            int ordinal = reader.GetOrdinal(columnName);
            if (!reader.IsDBNull(ordinal))
            {
                return new Nullable<DateTime>(reader.GetDateTime(ordinal));
            }
            else
            {
                return null;
            }
        }
        /// <summary>
        /// The DateTime is sent unchanged and inferred as SqlDbType.DateTime, time of day included.
        /// </summary>
        public static void AddNullableOfDateTimeToCommand(SqlCommand sqlCommand, string paramName, DateTime? val)
        {
            if (val == null)
            {
                sqlCommand.Parameters.AddWithValue(paramName, DBNull.Value);
            }
            else
            {
                sqlCommand.Parameters.AddWithValue(paramName, val.Value);
            }
        }


        #endregion NullableOfDateTime

        #region  NullableOfDouble

        /// <summary>
        /// GetDouble requires a SQL float column; SQL NULL gives an empty double?.
        /// </summary>
        public static Double? GetNullableOfDoubleFromDbCol(SqlDataReader reader, string columnName)
        {
            int ordinal = reader.GetOrdinal(columnName);
            if (!reader.IsDBNull(ordinal))
            {
                return new Nullable<Double>(reader.GetDouble(ordinal));
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// An empty double? becomes DBNull.Value; otherwise the value is inferred as Float.
        /// </summary>
        public static void AddNullableOfDoubleToCommand(SqlCommand sqlCommand, string paramName, Double? val)
        {
            if (val == null)
            {
                sqlCommand.Parameters.AddWithValue(paramName, DBNull.Value);
            }
            else
            {
                sqlCommand.Parameters.AddWithValue(paramName, val.Value);
            }
        }

        #endregion NullableOfDouble

        #region  NullableOfDecimal

        /// <summary>
        /// GetDecimal requires a decimal or numeric column.
        /// </summary>
        public static Decimal? GetNullableOfDecimalFromDbCol(SqlDataReader reader, string columnName)
        {
            int ordinal = reader.GetOrdinal(columnName);
            if (!reader.IsDBNull(ordinal))
            {
                return new Nullable<Decimal>(reader.GetDecimal(ordinal));
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// Only the null branch fixes SqlDbType.Decimal, since DBNull.Value offers no type to
        /// infer; a present value goes through AddWithValue and is inferred as Decimal.
        /// </summary>
        public static void AddNullableOfDecimalToCommand(SqlCommand sqlCommand, string paramName, Decimal? val)
        {
            if (val == null)
            {
                SqlParameter param = new SqlParameter(paramName, SqlDbType.Decimal);
                param.Value = DBNull.Value;
                sqlCommand.Parameters.Add(param);
            }
            else
            {
                sqlCommand.Parameters.AddWithValue(paramName, val.Value);
            }
        }

        #endregion NullableOfDecimal

        #region  NullableOfSingle

        /// <summary>
        /// GetFloat reads a SQL real column.
        /// </summary>
        public static float? GetNullableOfSingleFromDbCol(SqlDataReader reader, string columnName)
        {
            int ordinal = reader.GetOrdinal(columnName);
            if (!reader.IsDBNull(ordinal))
            {
                return new Nullable<float>(reader.GetFloat(ordinal));
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// An empty float? becomes DBNull.Value; otherwise the value is inferred as Real.
        /// </summary>
        public static void AddNullableOfSingleToCommand(SqlCommand sqlCommand, string paramName, float? val)
        {
            if (val == null)
            {
                sqlCommand.Parameters.AddWithValue(paramName, DBNull.Value);
            }
            else
            {
                sqlCommand.Parameters.AddWithValue(paramName, val.Value);
            }
        }

        #endregion NullableOfSingle

        #region  NullableOfByte

        /// <summary>
        /// GetByte requires a tinyint column.
        /// </summary>
        public static Byte? GetNullableOfByteFromDbCol(SqlDataReader reader, string columnName)
        {
            int ordinal = reader.GetOrdinal(columnName);
            if (!reader.IsDBNull(ordinal))
            {
                return new Nullable<Byte>(reader.GetByte(ordinal));
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// The null branch fixes TinyInt because DBNull.Value carries no type; a present byte is
        /// inferred as TinyInt through AddWithValue.
        /// </summary>
        public static void AddNullableOfByteToCommand(SqlCommand sqlCommand, string paramName, Byte? val)
        {
            if (val == null)
            {
                SqlParameter param = new SqlParameter(paramName, SqlDbType.TinyInt);
                param.Value = DBNull.Value;
                sqlCommand.Parameters.Add(param);
            }
            else
            {
                sqlCommand.Parameters.AddWithValue(paramName, val.Value);
            }
        }

        #endregion NullableOfByte

        #region  NullableOfGuid

        /// <summary>
        /// GetGuid requires a uniqueidentifier column.
        /// </summary>
        public static Guid? GetNullableOfGuidFromDbCol(SqlDataReader reader, string columnName)
        {
            int ordinal = reader.GetOrdinal(columnName);
            if (!reader.IsDBNull(ordinal))
            {
                return new Nullable<Guid>(reader.GetGuid(ordinal));
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// An empty Guid? becomes DBNull.Value; otherwise the value is inferred as
        /// UniqueIdentifier.
        /// </summary>
        public static void AddNullableOfGuidToCommand(SqlCommand sqlCommand, string paramName, Guid? val)
        {
            if (val == null)
            {
                sqlCommand.Parameters.AddWithValue(paramName, DBNull.Value);
            }
            else
            {
                sqlCommand.Parameters.AddWithValue(paramName, val.Value);
            }
        }

        #endregion NullableOfGuid

        #region  NullableOfBoolean

        /// <summary>
        /// GetBoolean requires a bit column; SQL NULL gives an empty bool?.
        /// </summary>
        public static bool? GetNullableOfBooleanFromDbCol(SqlDataReader reader, string columnName)
        {
            int ordinal = reader.GetOrdinal(columnName);
            if (!reader.IsDBNull(ordinal))
            {
                return new Nullable<bool>(reader.GetBoolean(ordinal));
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// An empty bool? becomes DBNull.Value; otherwise the value is inferred as Bit.
        /// </summary>
        public static void AddNullableOfBooleanToCommand(SqlCommand sqlCommand, string paramName, bool? val)
        {
            if (val == null)
            {
                sqlCommand.Parameters.AddWithValue(paramName, DBNull.Value);
            }
            else
            {
                sqlCommand.Parameters.AddWithValue(paramName, val.Value);
            }
        }

        #endregion NullableOfBoolean
    }
}
