using System;
using System.Text;
using System.Data.OleDb;
using IxlaZo.Common;

namespace IxlaZo.Sql
{
    /// <summary>
    /// For handling OleDb database connections.
    /// </summary>
    public class OleDbHelper
    {
        #region BaseHelper Methods ***************************************************************

        /// <summary>
        /// Get a string from a db col.  Must pass in the name of the column.
        /// </summary>
        public static string GetStringFromDbCol(OleDbDataReader reader, string columnName)
        {
            // GetOrdinal throws if no column of this name is in the result set, so a renamed or
            // missing column fails here rather than returning null.
            int ordinal = reader.GetOrdinal(columnName);

            // Test for DBNull before the typed getter, because GetString on a null field throws
            // instead of returning null.
            if (!reader.IsDBNull(ordinal))
            {
                return reader.GetString(ordinal);
            }
            else
            {
                // A database NULL becomes a C# null, so callers cannot tell a NULL apart from a
                // missing value.
                return null;
            }
        }

        /// <summary>
        /// Gets the bytes from db col.
        /// </summary>
        public static byte[] GetBytesFromDbCol(OleDbDataReader reader, string columnName)
        {
            // The column must be in the current row's result set, or this throws before any bytes
            // are read.
            int ordinal = reader.GetOrdinal(columnName);

            // A NULL field yields null, not an empty array. A non-null zero-length field yields an
            // empty array from the branch below.
            if (!reader.IsDBNull(ordinal))
            {
                // With a null buffer, GetBytes copies nothing and returns the field's total
                // length. This first call only sizes the array.
                long size = reader.GetBytes(ordinal, 0, null, 0, Int32.MaxValue);

                // The array is sized exactly to the field. For a 10-byte field, size is 10 and the
                // array holds 10 bytes.
                byte[] b = new byte[size];

                // The second call copies the whole field into the array. The cast to int limits a
                // single read to Int32.MaxValue bytes.
                reader.GetBytes(ordinal, 0, b, 0, (int)size);

                return b;
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// Gets the object from db col.
        /// </summary>
        public static object GetObjectFromDbCol(OleDbDataReader reader, string columnName)
        {
            // The column name is resolved on every call. Code that reads many rows pays this
            // lookup per row and per column.
            int ordinal = reader.GetOrdinal(columnName);

            // GetValue would return DBNull.Value for a null field. This check maps it to null
            // instead, so callers can test with == null.
            if (!reader.IsDBNull(ordinal))
            {
                // The value is returned in whatever provider type the reader produced, without
                // conversion.
                return reader.GetValue(ordinal);
            }
            else
            {
                return null;
            }
        }


        /// <summary>
        /// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method does *not* check for valid
        /// parameter values.
        /// </summary>
        ///<param name="oleDbCommand">The System.Data.OleDb.OleDbCommand.</param>
        ///<param name="paramName">The name of the parameter in the property.</param>
        ///<param name="stringValue">The value to assign to the parameter.</param>
        /// <example>
        ///<code>
        ///[C#]	
        ///AddStringToCommand(OleDbCommand, "FirstName", FirstName);
        ///</code>
        ///</example>
        public static void AddStringToCommand(OleDbCommand oleDbCommand,
                                               string paramName, string stringValue)
        {
            // A null string must be sent as DBNull.Value. A parameter whose Value is null is
            // treated as having no value, not as SQL NULL.
            if (stringValue == null)
            {
                // OLE DB binds parameters by position in Add order, not by name. Callers must add
                // them in the same order as the placeholders in the command text.
                oleDbCommand.Parameters.Add(paramName, DBNull.Value);
            }
            else
            {
                // The parameter type is inferred from the string value. An empty string is sent as
                // an empty string, not as NULL.
                oleDbCommand.Parameters.Add(paramName, stringValue);
            }
        }

        /// <summary>
        /// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method does *not* check for valid
        /// parameter values.
        /// </summary>
        ///<param name="oleDbCommand">The System.Data.OleDb.OleDbCommand.</param>
        ///<param name="paramName">The name of the parameter in the property.</param>
        ///<param name="val">The value to assign to the parameter.</param>
        /// <example>
        ///<code>
        ///[C#]	
        ///AddBytesToCommand(OleDbCommand, "Photo", Photo);
        ///</code>
        ///</example>
        public static void AddBytesToCommand(OleDbCommand oleDbCommand,
                                               string paramName, byte[] val)
        {
            // A null array becomes SQL NULL. An empty array is sent as a zero-length value.
            if (val == null)
            {
                oleDbCommand.Parameters.Add(paramName, DBNull.Value);
            }
            else
            {
                // The parameter type is inferred from the byte[] value.
                oleDbCommand.Parameters.Add(paramName, val);
            }
        }

        /// <summary>
        /// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method does *not* check for valid
        /// parameter values.
        /// </summary>
        ///<param name="oleDbCommand">The System.Data.OleDb.OleDbCommand.</param>
        ///<param name="paramName">The name of the parameter in the property.</param>
        ///<param name="val">The value to assign to the parameter.</param>
        /// <example>
        ///<code>
        ///[C#]	
        ///AddTimestampToCommand(OleDbCommand, "Timestamp", Timestamp);
        ///</code>
        ///</example>
        public static void AddTimestampToCommand(OleDbCommand oleDbCommand,
                                                   string paramName, byte[] val)
        {
            // For NULL, the parameter gets an explicit DBTimeStamp type, because DBNull.Value
            // carries no type the provider could infer.
            if (val == null)
            {
                // The parameter is built by hand here so the type can be set before it is added.
                OleDbParameter param = new OleDbParameter(paramName, OleDbType.DBTimeStamp);
                param.Value = DBNull.Value;
                oleDbCommand.Parameters.Add(param);
            }
            else
            {
                // A non-null value goes through the inferring Add overload. Its type comes from
                // the byte[] value, not from DBTimeStamp.
                oleDbCommand.Parameters.Add(paramName, val);
            }
        }

        /// <summary>
        /// Get a NullableInt from a db col.  Must pass in the name of the column.
        /// </summary>
        ///<param name="reader">The System.Data.OleDb.OleDbDataReader.</param>
        ///<param name="columnName">The name of the column in the database table.</param>
        ///<example>
        ///<code>
        ///[C#]	
        ///while(reader.Read()){
        ///	valueType.PropertyName = OleDbHelper.GetNullableIntFromDbCol(reader,"ColumnName"); }
        ///</code>
        ///</example>

        public static NullableInt GetNullableIntFromDbCol(OleDbDataReader reader, string columnName)
        {
            // The column name must exist in the result set; GetOrdinal throws otherwise.
            int ordinal = reader.GetOrdinal(columnName);

            // NULL maps to a null NullableInt reference, not to an instance that holds no value.
            if (!reader.IsDBNull(ordinal))
            {
                // The value is converted through its text form, so any numeric column type is
                // accepted when its text parses as an int. A decimal 42 gives "42" and parses;
                // 42.5 gives "42.5", which throws FormatException; 3000000000 throws
                // OverflowException.
                int i = int.Parse(reader.GetValue(ordinal).ToString());
                return new NullableInt(i);
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method does *not* check for valid
        /// parameter values.
        /// </summary>
        ///<param name="oleDbCommand">The System.Data.OleDb.OleDbCommand.</param>
        ///<param name="paramName">The name of the parameter in the property.</param>
        ///<param name="val">The NullableInt value to assign to the parameter.</param>
        /// <example>
        ///<code>
        ///[C#]	
        ///AddNullableIntToCommand(OleDbCommand, "Quantity", Quantity);
        ///</code>
        ///</example>
        public static void AddNullableIntToCommand(OleDbCommand oleDbCommand,
                                                    string paramName, NullableInt val)
        {
            // A null reference is the only case sent as SQL NULL. Any non-null instance sends its
            // Value.
            if (val == null)
            {
                oleDbCommand.Parameters.Add(paramName, DBNull.Value);
            }
            else
            {
                // Only the wrapped value is passed, so the parameter type is inferred from the
                // inner value, not from NullableInt.
                oleDbCommand.Parameters.Add(paramName, val.Value);
            }
        }

        /// <summary>
        /// Get a nullable integer from a db col.  Must pass in the name of the column.
        /// </summary>
        ///<param name="reader">The System.Data.OleDb.OleDbDataReader.</param>
        ///<param name="columnName">The name of the column in the database table.</param>
        ///<example>
        ///<code>
        ///[C#]	
        ///while(reader.Read()){
        ///	valueType.PropertyName = OleDbHelper.GetNullableIntegerFromDbCol(reader,"ColumnName"); }
        ///</code>
        ///</example>

        public static NullableInteger GetNullableIntegerFromDbCol(OleDbDataReader reader, string columnName)
        {
            // The column must be present; GetOrdinal throws otherwise.
            int ordinal = reader.GetOrdinal(columnName);

            // GetInt32 throws on a NULL field, so NULL is checked first.
            if (!reader.IsDBNull(ordinal))
            {
                // Unlike GetNullableIntFromDbCol, there is no text conversion here. The field must
                // already be a 32-bit integer, or GetInt32 throws InvalidCastException.
                return new NullableInteger(reader.GetInt32(ordinal));
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method does *not* check for valid
        /// parameter values.
        /// </summary>
        ///<param name="oleDbCommand">The System.Data.OleDb.OleDbCommand.</param>
        ///<param name="paramName">The name of the parameter in the property.</param>
        ///<param name="val">The NullableInteger value to assign to the parameter.</param>
        /// <example>
        ///<code>
        ///[C#]	
        ///AddNullableIntegerToCommand(OleDbCommand, "Quantity", Quantity);
        ///</code>
        ///</example>
        public static void AddNullableIntegerToCommand(OleDbCommand oleDbCommand,
                                                             string paramName, NullableInteger val)
        {
            // A null reference becomes SQL NULL; otherwise the inner value is bound.
            if (val == null)
            {
                oleDbCommand.Parameters.Add(paramName, DBNull.Value);
            }
            else
            {
                // The parameter type is inferred from the inner value.
                oleDbCommand.Parameters.Add(paramName, val.Value);
            }
        }

        /// <summary>
        /// Get a nullable long from a db col.  Must pass in the name of the column.
        /// </summary>
        ///<param name="reader">The System.Data.OleDb.OleDbDataReader.</param>
        ///<param name="columnName">The name of the column in the database table.</param>
        ///<example>
        ///<code>
        ///[C#]	
        ///while(reader.Read()){
        ///	valueType.PropertyName = OleDbHelper.GetNullableLongFromDbCol(reader,"ColumnName"); }
        ///</code>
        ///</example>

        public static NullableLong GetNullableLongFromDbCol(OleDbDataReader reader, string columnName)
        {
            // The column name must exist in the result set.
            int ordinal = reader.GetOrdinal(columnName);

            // NULL is checked first because GetInt64 throws on a null field.
            if (!reader.IsDBNull(ordinal))
            {
                // The field must already be a 64-bit integer. A 32-bit column is not widened here,
                // and GetInt64 throws InvalidCastException.
                return new NullableLong(reader.GetInt64(ordinal));
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method does *not* check for valid
        /// parameter values.
        /// </summary>
        ///<param name="oleDbCommand">The System.Data.OleDb.OleDbCommand.</param>
        ///<param name="paramName">The name of the parameter in the property.</param>
        ///<param name="val">The NullableLong value to assign to the parameter.</param>
        /// <example>
        ///<code>
        ///[C#]	
        ///AddNullableLongToCommand(OleDbCommand, "Long", Long);
        ///</code>
        ///</example>
        public static void AddNullableLongToCommand(OleDbCommand oleDbCommand,
                                                             string paramName, NullableLong val)
        {
            // A null reference becomes SQL NULL; any instance sends its Value.
            if (val == null)
            {
                oleDbCommand.Parameters.Add(paramName, DBNull.Value);
            }
            else
            {
                oleDbCommand.Parameters.Add(paramName, val.Value);
            }
        }

        /// <summary>
        /// Get a nullable short from a db col.  Must pass in the name of the column.
        /// </summary>
        ///<param name="reader">The System.Data.OleDb.OleDbDataReader.</param>
        ///<param name="columnName">The name of the column in the database table.</param>
        ///<example>
        ///<code>
        ///[C#]	
        ///while(reader.Read()){
        ///	valueType.PropertyName = OleDbHelper.GetNullableShortFromDbCol(reader,"ColumnName"); }
        ///</code>
        ///</example>
        public static NullableShort GetNullableShortFromDbCol(OleDbDataReader reader, string columnName)
        {
            // The column name must exist in the result set.
            int ordinal = reader.GetOrdinal(columnName);

            // NULL is checked first because GetInt16 throws on a null field.
            if (!reader.IsDBNull(ordinal))
            {
                // The field must already be a 16-bit integer, or GetInt16 throws
                // InvalidCastException.
                return new NullableShort(reader.GetInt16(ordinal));
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method does *not* check for valid
        /// parameter values.
        /// </summary>
        ///<param name="oleDbCommand">The System.Data.OleDb.OleDbCommand.</param>
        ///<param name="paramName">The name of the parameter in the property.</param>
        ///<param name="val">The NullableShort value to assign to the parameter.</param>
        /// <example>
        ///<code>
        ///[C#]	
        ///AddNullableShortToCommand(OleDbCommand, "Short", Short);
        ///</code>
        ///</example>
        public static void AddNullableShortToCommand(OleDbCommand oleDbCommand,
                                                              string paramName, NullableShort val)
        {
            // A null reference becomes SQL NULL; any instance sends its Value.
            if (val == null)
            {
                oleDbCommand.Parameters.Add(paramName, DBNull.Value);
            }
            else
            {
                oleDbCommand.Parameters.Add(paramName, val.Value);
            }
        }

        /// <summary>
        /// Get an integer from a db col.  Must pass in the name of the column.
        /// </summary>
        ///<param name="reader">The System.Data.OleDb.OleDbDataReader.</param>
        ///<param name="columnName">The name of the column in the database table.</param>
        ///<example>
        ///<code>
        ///[C#]	
        ///while(reader.Read()){
        ///	valueType.PropertyName = OleDbHelper.GetIntegerFromDbCol(reader,"ColumnName"); }
        ///</code>
        ///</example>
        public static int GetIntegerFromDbCol(OleDbDataReader reader, string columnName)
        {
            // This getter has no NULL check. A NULL field throws, so use it only for columns that
            // cannot hold NULL.
            int ordinal = reader.GetOrdinal(columnName);

            // The field must already be Int32. No conversion from other numeric types is done.
            return reader.GetInt32(ordinal);
        }

        /// <summary>
        /// Get an integer from a db col.  Must pass in the name of the column.
        /// </summary>
        ///<param name="reader">The System.Data.OleDb.OleDbDataReader.</param>
        ///<param name="columnName">The name of the column in the database table.</param>
        ///<example>
        ///<code>
        ///[C#]	
        ///while(reader.Read()){
        ///	valueType.PropertyName = OleDbHelper.GetInt32FromDbCol(reader,"ColumnName"); }
        ///</code>
        ///</example>
        public static int GetInt32FromDbCol(OleDbDataReader reader, string columnName)
        {
            // This behaves the same as GetIntegerFromDbCol: there is no NULL handling, and the
            // field must be Int32.
            int ordinal = reader.GetOrdinal(columnName);

            return reader.GetInt32(ordinal);
        }

        /// <summary>
        /// Get a long from a db col.  Must pass in the name of the column.
        /// </summary>
        ///<param name="reader">The System.Data.OleDb.OleDbDataReader.</param>
        ///<param name="columnName">The name of the column in the database table.</param>
        ///<example>
        ///<code>
        ///[C#]	
        ///while(reader.Read()){
        ///	valueType.PropertyName = OleDbHelper.GetInt64FromDbCol(reader,"ColumnName"); }
        ///</code>
        ///</example>
        public static long GetInt64FromDbCol(OleDbDataReader reader, string columnName)
        {
            // There is no NULL check, so a NULL field throws. The field must already be Int64.
            int ordinal = reader.GetOrdinal(columnName);

            return reader.GetInt64(ordinal);
        }

        /// <summary>
        /// Get a byte from a db col.  Must pass in the name of the column.
        /// </summary>
        ///<param name="reader">The System.Data.OleDb.OleDbDataReader.</param>
        ///<param name="columnName">The name of the column in the database table.</param>
        ///<example>
        ///<code>
        ///[C#]	
        ///while(reader.Read()){
        ///	valueType.PropertyName = OleDbHelper.GetByteFromDbCol(reader,"ColumnName"); }
        ///</code>
        ///</example>
        public static byte GetByteFromDbCol(OleDbDataReader reader, string columnName)
        {
            // There is no NULL check, so a NULL field throws. The field must already be a byte.
            int ordinal = reader.GetOrdinal(columnName);

            return reader.GetByte(ordinal);
        }

        /// <summary>
        /// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method does *not* check for valid
        /// parameter values.
        /// </summary>
        ///<param name="oleDbCommand">The System.Data.OleDb.OleDbCommand.</param>
        ///<param name="paramName">The name of the parameter in the property.</param>
        ///<param name="val">The value to assign to the parameter.</param>
        /// <example>
        ///<code>
        ///[C#]	
        ///AddIntegerToCommand(OleDbCommand, "Integer", Integer);
        ///</code>
        ///</example>
        public static void AddIntegerToCommand(OleDbCommand oleDbCommand,
                                                      string paramName, int val)
        {
            // A value type can never be null, so this always binds a value. The parameter type is
            // inferred from the int.
            oleDbCommand.Parameters.Add(paramName, val);
        }

        /// <summary>
        /// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method does *not* check for valid
        /// parameter values.
        /// </summary>
        ///<param name="oleDbCommand">The System.Data.OleDb.OleDbCommand.</param>
        ///<param name="paramName">The name of the parameter in the property.</param>
        ///<param name="val">The value to assign to the parameter.</param>
        /// <example>
        ///<code>
        ///[C#]	
        ///AddDecimalToCommand(OleDbCommand, "Decimal", Decimal);
        ///</code>
        ///</example>
        public static void AddDecimalToCommand(OleDbCommand oleDbCommand,
                                                           string paramName, decimal val)
        {
            // The Decimal type is set explicitly instead of being inferred from the value.
            OleDbParameter param = new OleDbParameter(paramName, OleDbType.Decimal);
            param.Value = val;
            oleDbCommand.Parameters.Add(param);
        }

        /// <summary>
        /// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method does *not* check for valid
        /// parameter values.
        /// </summary>
        ///<param name="oleDbCommand">The System.Data.OleDb.OleDbCommand.</param>
        ///<param name="paramName">The name of the parameter in the property.</param>
        ///<param name="val">The value to assign to the parameter.</param>
        /// <example>
        ///<code>
        ///[C#]	
        ///AddSingleToCommand(OleDbCommand, "Single", Single);
        ///</code>
        ///</example>
        public static void AddSingleToCommand(OleDbCommand oleDbCommand,
                                                 string paramName, float val)
        {
            // The parameter type is inferred from the float.
            oleDbCommand.Parameters.Add(paramName, val);
        }

        /// <summary>
        /// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method does *not* check for valid
        /// parameter values.
        /// </summary>
        ///<param name="oleDbCommand">The System.Data.OleDb.OleDbCommand.</param>
        ///<param name="paramName">The name of the parameter in the property.</param>
        ///<param name="val">The value to assign to the parameter.</param>
        /// <example>
        ///<code>
        ///[C#]	
        ///AddInt16ToCommand(OleDbCommand, "Int16", Int16);
        ///</code>
        ///</example>
        public static void AddInt16ToCommand(OleDbCommand oleDbCommand,
                                              string paramName, Int16 val)
        {
            // The parameter type is inferred from the Int16.
            oleDbCommand.Parameters.Add(paramName, val);
        }

        /// <summary>
        /// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method does *not* check for valid
        /// parameter values.
        /// </summary>
        ///<param name="oleDbCommand">The System.Data.OleDb.OleDbCommand.</param>
        ///<param name="paramName">The name of the parameter in the property.</param>
        ///<param name="val">The value to assign to the parameter.</param>
        /// <example>
        ///<code>
        ///[C#]	
        ///AddGuidToCommand(OleDbCommand, "Guid", Guid);
        ///</code>
        ///</example>
        public static void AddGuidToCommand(OleDbCommand oleDbCommand,
                                               string paramName, Guid val)
        {
            // The parameter type is inferred from the Guid. Guid.Empty is sent as a value, not as
            // NULL.
            oleDbCommand.Parameters.Add(paramName, val);
        }

        /// <summary>
        /// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method does *not* check for valid
        /// parameter values.
        /// </summary>
        ///<param name="oleDbCommand">The System.Data.OleDb.OleDbCommand.</param>
        ///<param name="paramName">The name of the parameter in the property.</param>
        ///<param name="val">The value to assign to the parameter.</param>
        /// <example>
        ///<code>
        ///[C#]	
        ///AddInt32ToCommand(OleDbCommand, "Int32", Int32);
        ///</code>
        ///</example>
        public static void AddInt32ToCommand(OleDbCommand oleDbCommand,
                                              string paramName, Int32 val)
        {
            // Like the other Add helpers, this binds by position. The Add order must match the
            // placeholders.
            oleDbCommand.Parameters.Add(paramName, val);
        }

        /// <summary>
        /// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method does *not* check for valid
        /// parameter values.
        /// </summary>
        ///<param name="oleDbCommand">The System.Data.OleDb.OleDbCommand.</param>
        ///<param name="paramName">The name of the parameter in the property.</param>
        ///<param name="val">The value to assign to the parameter.</param>
        /// <example>
        ///<code>
        ///[C#]	
        ///AddInt64ToCommand(OleDbCommand, "Int64", Int64);
        ///</code>
        ///</example>
        public static void AddInt64ToCommand(OleDbCommand oleDbCommand,
                                              string paramName, Int64 val)
        {
            // The parameter type is inferred from the Int64.
            oleDbCommand.Parameters.Add(paramName, val);
        }

        /// <summary>
        /// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method does *not* check for valid
        /// parameter values.
        /// </summary>
        ///<param name="oleDbCommand">The System.Data.OleDb.OleDbCommand.</param>
        ///<param name="paramName">The name of the parameter in the property.</param>
        ///<param name="val">The value to assign to the parameter.</param>
        /// <example>
        ///<code>
        ///[C#]	
        ///AddByteToCommand(OleDbCommand, "Byte", Byte);
        ///</code>
        ///</example>
        public static void AddByteToCommand(OleDbCommand oleDbCommand,
                                             string paramName, byte val)
        {
            // The parameter type is inferred from the byte.
            oleDbCommand.Parameters.Add(paramName, val);
        }

        /// <summary>
        /// Get an integer from a db col.  Must pass in the name of the column.
        /// </summary>
        ///<param name="reader">The System.Data.OleDb.OleDbDataReader.</param>
        ///<param name="columnName">The name of the column in the database table.</param>
        ///<example>
        ///<code>
        ///[C#]	
        ///while(reader.Read()){
        ///	valueType.PropertyName = OleDbHelper.GetintFromDbCol(reader,"ColumnName"); }
        ///</code>
        ///</example>

        public static int GetintFromDbCol(OleDbDataReader reader, string columnName)
        {
            // There is no NULL check, so a NULL field throws. The field must already be Int32.
            int ordinal = reader.GetOrdinal(columnName);

            return reader.GetInt32(ordinal);
        }

        /// <summary>
        /// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method does *not* check for valid
        /// parameter values.
        /// </summary>
        ///<param name="oleDbCommand">The System.Data.OleDb.OleDbCommand.</param>
        ///<param name="paramName">The name of the parameter in the property.</param>
        ///<param name="val">The value to assign to the parameter.</param>
        /// <example>
        ///<code>
        ///[C#]	
        ///AddintToCommand(OleDbCommand, "int", int);
        ///</code>
        ///</example>
        public static void AddintToCommand(OleDbCommand oleDbCommand,
                                                  string paramName, int val)
        {
            // The parameter type is inferred from the int.
            oleDbCommand.Parameters.Add(paramName, val);
        }

        /// <summary>
        /// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method does *not* check for valid
        /// parameter values.
        /// </summary>
        ///<param name="oleDbCommand">The System.Data.OleDb.OleDbCommand.</param>
        ///<param name="paramName">The name of the parameter in the property.</param>
        ///<param name="val">The value to assign to the parameter.</param>
        /// <example>
        ///<code>
        ///[C#]	
        ///AddDateToCommand(OleDbCommand, "Date", Date);
        ///</code>
        ///</example>
        public static void AddDateToCommand(OleDbCommand oleDbCommand,
                                                 string paramName, DateTime val)
        {
            // The full DateTime, including any time part, is bound. The time part is not dropped
            // despite the method name.
            oleDbCommand.Parameters.Add(paramName, val);
        }

        /// <summary>
        /// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method does *not* check for valid
        /// parameter values.
        /// </summary>
        ///<param name="oleDbCommand">The System.Data.OleDb.OleDbCommand.</param>
        ///<param name="paramName">The name of the parameter in the property.</param>
        ///<param name="val">The value to assign to the parameter.</param>
        /// <example>
        ///<code>
        ///[C#]	
        ///AddDateTimeToCommand(OleDbCommand, "DateTime", DateTime);
        ///</code>
        ///</example>
        public static void AddDateTimeToCommand(OleDbCommand oleDbCommand,
                                                 string paramName, DateTime val)
        {
            // The parameter type is inferred from the DateTime. DateTime.MinValue is sent as a
            // value, not as NULL.
            oleDbCommand.Parameters.Add(paramName, val);
        }

        /// <summary>
        /// Get a date from a db col.  Must pass in the name of the column.
        /// </summary>
        ///<param name="reader">The System.Data.OleDb.OleDbDataReader.</param>
        ///<param name="columnName">The name of the column in the database table.</param>
        ///<example>
        ///<code>
        ///[C#]	
        ///while(reader.Read()){
        ///	valueType.PropertyName = OleDbHelper.GetDateFromDbCol(reader,"ColumnName"); }
        ///</code>
        ///</example>

        public static DateTime GetDateFromDbCol(OleDbDataReader reader, string columnName)
        {
            // This delegates to GetDateTimeFromDbCol, so the time part is returned as stored and
            // not truncated.
            return GetDateTimeFromDbCol(reader, columnName);
        }

        /// <summary>
        /// Get a DateTime from a db col.  Must pass in the name of the column.
        /// </summary>
        ///<param name="reader">The System.Data.OleDb.OleDbDataReader.</param>
        ///<param name="columnName">The name of the column in the database table.</param>
        ///<example>
        ///<code>
        ///[C#]	
        ///while(reader.Read()){
        ///	valueType.PropertyName = OleDbHelper.GetDateTimeFromDbCol(reader,"ColumnName"); }
        ///</code>
        ///</example>

        public static DateTime GetDateTimeFromDbCol(OleDbDataReader reader, string columnName)
        {
            // There is no NULL check, so a NULL field throws.
            int ordinal = reader.GetOrdinal(columnName);

            // The field must already be a date/time type, or GetDateTime throws
            // InvalidCastException.
            return reader.GetDateTime(ordinal);
        }

        /// <summary>
        /// Get a NullableDate from a db col.  Must pass in the name of the column.
        /// </summary>
        ///<param name="reader">The System.Data.OleDb.OleDbDataReader.</param>
        ///<param name="columnName">The name of the column in the database table.</param>
        ///<example>
        ///<code>
        ///[C#]	
        ///while(reader.Read()){
        ///	valueType.PropertyName = OleDbHelper.GetNullableDateFromDbCol(reader,"ColumnName"); }
        ///</code>
        ///</example>
        public static NullableDate GetNullableDateFromDbCol(OleDbDataReader reader, string columnName)
        {
            // The column name must exist in the result set.
            int ordinal = reader.GetOrdinal(columnName);

            // NULL is checked first because GetDateTime throws on a null field.
            if (!reader.IsDBNull(ordinal))
            {
                // The full value, including any time part, is wrapped.
                return new NullableDate(reader.GetDateTime(ordinal));
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method does *not* check for valid
        /// parameter values.
        /// </summary>
        ///<param name="oleDbCommand">The System.Data.OleDb.OleDbCommand.</param>
        ///<param name="paramName">The name of the parameter in the property.</param>
        ///<param name="val">The NullableDate value to assign to the parameter.</param>
        /// <example>
        ///<code>
        ///[C#]	
        ///AddNullableDateToCommand(OleDbCommand, "BirthDate", BirthDate);
        ///</code>
        ///</example>
        public static void AddNullableDateToCommand(OleDbCommand oleDbCommand,
                                                     string paramName, NullableDate val)
        {
            // A null reference becomes SQL NULL; any instance sends its Value.
            if (val == null)
            {
                oleDbCommand.Parameters.Add(paramName, DBNull.Value);
            }
            else
            {
                oleDbCommand.Parameters.Add(paramName, val.Value);
            }
        }

        /// <summary>
        /// Get a NullableDateTime from a db col.  Must pass in the name of the column.
        /// </summary>
        ///<param name="reader">The System.Data.OleDb.OleDbDataReader.</param>
        ///<param name="columnName">The name of the column in the database table.</param>
        ///<example>
        ///<code>
        ///[C#]	
        ///while(reader.Read()){
        ///	valueType.PropertyName = OleDbHelper.GetNullableDateTimeFromDbCol(reader,"ColumnName"); }
        ///</code>
        ///</example>
        public static NullableDateTime GetNullableDateTimeFromDbCol(OleDbDataReader reader, string columnName)
        {
            // The column name must exist in the result set.
            int ordinal = reader.GetOrdinal(columnName);

            // NULL is checked first because GetDateTime throws on a null field.
            if (!reader.IsDBNull(ordinal))
            {
                return new NullableDateTime(reader.GetDateTime(ordinal));
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method does *not* check for valid
        /// parameter values.
        /// </summary>
        ///<param name="oleDbCommand">The System.Data.OleDb.OleDbCommand.</param>
        ///<param name="paramName">The name of the parameter in the property.</param>
        ///<param name="val">The NullableDateTime value to assign to the parameter.</param>
        /// <example>
        ///<code>
        ///[C#]	
        ///AddNullableDateTimeToCommand(OleDbCommand, "Modified", Modified);
        ///</code>
        ///</example>
        public static void AddNullableDateTimeToCommand(OleDbCommand oleDbCommand,
                                                         string paramName, NullableDateTime val)
        {
            // A null reference becomes SQL NULL; any instance sends its Value.
            if (val == null)
            {
                oleDbCommand.Parameters.Add(paramName, DBNull.Value);
            }
            else
            {
                oleDbCommand.Parameters.Add(paramName, val.Value);
            }
        }

        /// <summary>
        /// Get a bool from a db col.  Must pass in the name of the column.
        /// </summary>
        ///<param name="reader">The System.Data.OleDb.OleDbDataReader.</param>
        ///<param name="columnName">The name of the column in the database table.</param>
        ///<example>
        ///<code>
        ///[C#]	
        ///while(reader.Read()){
        ///	valueType.PropertyName = OleDbHelper.GetboolFromDbCol(reader,"ColumnName"); }
        ///</code>
        ///</example>

        public static bool GetboolFromDbCol(OleDbDataReader reader, string columnName)
        {
            // This delegates to GetBooleanFromDbCol, so it has the same behaviour: no NULL
            // handling.
            return GetBooleanFromDbCol(reader, columnName);
        }

        /// <summary>
        /// Get a bool from a db col.  Must pass in the name of the column.
        /// </summary>
        ///<param name="reader">The System.Data.OleDb.OleDbDataReader.</param>
        ///<param name="columnName">The name of the column in the database table.</param>
        ///<example>
        ///<code>
        ///[C#]	
        ///while(reader.Read()){
        ///	valueType.PropertyName = OleDbHelper.GetBooleanFromDbCol(reader,"ColumnName"); }
        ///</code>
        ///</example>

        public static bool GetBooleanFromDbCol(OleDbDataReader reader, string columnName)
        {
            // There is no NULL check, so a NULL field throws. The field must already be Boolean.
            int ordinal = reader.GetOrdinal(columnName);

            return reader.GetBoolean(ordinal);
        }

        /// <summary>
        /// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method does *not* check for valid
        /// parameter values.
        /// </summary>
        ///<param name="oleDbCommand">The System.Data.OleDb.OleDbCommand.</param>
        ///<param name="paramName">The name of the parameter in the property.</param>
        ///<param name="val">The value to assign to the parameter.</param>
        /// <example>
        ///<code>
        ///[C#]	
        ///AddboolToCommand(OleDbCommand, "Boolean", Boolean);
        ///</code>
        ///</example>
        public static void AddboolToCommand(OleDbCommand oleDbCommand,
                                                  string paramName, bool val)
        {
            // This delegates to AddBooleanToCommand, so both names bind the same way.
            AddBooleanToCommand(oleDbCommand, paramName, val);
        }

        /// <summary>
        /// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method does *not* check for valid
        /// parameter values.
        /// </summary>
        ///<param name="oleDbCommand">The System.Data.OleDb.OleDbCommand.</param>
        ///<param name="paramName">The name of the parameter in the property.</param>
        ///<param name="val">The value to assign to the parameter.</param>
        /// <example>
        ///<code>
        ///[C#]	
        ///AddBooleanToCommand(OleDbCommand, "Boolean", Boolean);
        ///</code>
        ///</example>
        public static void AddBooleanToCommand(OleDbCommand oleDbCommand,
                                                  string paramName, bool val)
        {
            // The parameter type is inferred from the bool.
            oleDbCommand.Parameters.Add(paramName, val);
        }

        /// <summary>
        /// Get a NullableDouble from a db col.  Must pass in the name of the column.
        /// </summary>
        ///<param name="reader">The System.Data.OleDb.OleDbDataReader.</param>
        ///<param name="columnName">The name of the column in the database table.</param>
        ///<example>
        ///<code>
        ///[C#]	
        ///while(reader.Read()){
        ///	valueType.PropertyName = OleDbHelper.GetNullableDoubleFromDbCol(reader,"ColumnName"); }
        ///</code>
        ///</example>
        public static NullableDouble GetNullableDoubleFromDbCol(OleDbDataReader reader, string columnName)
        {
            // The column name must exist in the result set.
            int ordinal = reader.GetOrdinal(columnName);

            // NULL is checked first because GetDouble throws on a null field.
            if (!reader.IsDBNull(ordinal))
            {
                // The field must already be Double. A float column is not widened here.
                return new NullableDouble(reader.GetDouble(ordinal));
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// Get a NullableDecimal from a db col.  Must pass in the name of the column.
        /// </summary>
        ///<param name="reader">The System.Data.OleDb.OleDbDataReader.</param>
        ///<param name="columnName">The name of the column in the database table.</param>
        ///<example>
        ///<code>
        ///[C#]	
        ///while(reader.Read()){
        ///	valueType.PropertyName = OleDbHelper.GetNullableDecimalFromDbCol(reader,"ColumnName"); }
        ///</code>
        ///</example>
        public static NullableDecimal GetNullableDecimalFromDbCol(OleDbDataReader reader, string columnName)
        {
            // The column name must exist in the result set.
            int ordinal = reader.GetOrdinal(columnName);

            // NULL is checked first because GetDecimal throws on a null field.
            if (!reader.IsDBNull(ordinal))
            {
                // The field must already be Decimal, or GetDecimal throws InvalidCastException.
                return new NullableDecimal(reader.GetDecimal(ordinal));
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// Get a decimal from a db col.  Must pass in the name of the column.
        /// </summary>
        ///<param name="reader">The System.Data.OleDb.OleDbDataReader.</param>
        ///<param name="columnName">The name of the column in the database table.</param>
        ///<example>
        ///<code>
        ///[C#]	
        ///while(reader.Read()){
        ///	valueType.PropertyName = OleDbHelper.GetDecimalFromDbCol(reader,"ColumnName"); }
        ///</code>
        ///</example>

        public static decimal GetDecimalFromDbCol(OleDbDataReader reader, string columnName)
        {
            // There is no NULL check, so a NULL field throws. The field must already be Decimal.
            int ordinal = reader.GetOrdinal(columnName);

            return reader.GetDecimal(ordinal);
        }

        /// <summary>
        /// Get a float from a db col.  Must pass in the name of the column.
        /// </summary>
        ///<param name="reader">The System.Data.OleDb.OleDbDataReader.</param>
        ///<param name="columnName">The name of the column in the database table.</param>
        ///<example>
        ///<code>
        ///[C#]	
        ///while(reader.Read()){
        ///	valueType.PropertyName = OleDbHelper.GetSingleFromDbCol(reader,"ColumnName"); }
        ///</code>
        ///</example>

        public static float GetSingleFromDbCol(OleDbDataReader reader, string columnName)
        {
            // There is no NULL check, so a NULL field throws. The field must already be a
            // single-precision float.
            int ordinal = reader.GetOrdinal(columnName);

            return reader.GetFloat(ordinal);
        }

        /// <summary>
        /// Get a short from a db col.  Must pass in the name of the column.
        /// </summary>
        ///<param name="reader">The System.Data.OleDb.OleDbDataReader.</param>
        ///<param name="columnName">The name of the column in the database table.</param>
        ///<example>
        ///<code>
        ///[C#]	
        ///while(reader.Read()){
        ///	valueType.PropertyName = OleDbHelper.GetInt16FromDbCol(reader,"ColumnName"); }
        ///</code>
        ///</example>

        public static Int16 GetInt16FromDbCol(OleDbDataReader reader, string columnName)
        {
            // There is no NULL check, so a NULL field throws. The field must already be Int16.
            int ordinal = reader.GetOrdinal(columnName);

            return reader.GetInt16(ordinal);
        }

        /// <summary>
        /// Get a Guid from a db col.  Must pass in the name of the column.
        /// </summary>
        ///<param name="reader">The System.Data.OleDb.OleDbDataReader.</param>
        ///<param name="columnName">The name of the column in the database table.</param>
        ///<example>
        ///<code>
        ///[C#]	
        ///while(reader.Read()){
        ///	valueType.PropertyName = OleDbHelper.GetGuidFromDbCol(reader,"ColumnName"); }
        ///</code>
        ///</example>

        public static Guid GetGuidFromDbCol(OleDbDataReader reader, string columnName)
        {
            // There is no NULL check, so a NULL field throws. The field must already be a Guid.
            int ordinal = reader.GetOrdinal(columnName);

            return reader.GetGuid(ordinal);
        }

        /// <summary>
        /// Get a NullableSingle from a db col.  Must pass in the name of the column.
        /// </summary>
        ///<param name="reader">The System.Data.OleDb.OleDbDataReader.</param>
        ///<param name="columnName">The name of the column in the database table.</param>
        ///<example>
        ///<code>
        ///[C#]	
        ///while(reader.Read()){
        ///	valueType.PropertyName = OleDbHelper.GetNullableSingleFromDbCol(reader,"ColumnName"); }
        ///</code>
        ///</example>
        public static NullableSingle GetNullableSingleFromDbCol(OleDbDataReader reader, string columnName)
        {
            // The column name must exist in the result set.
            int ordinal = reader.GetOrdinal(columnName);

            // NULL is checked first because GetFloat throws on a null field.
            if (!reader.IsDBNull(ordinal))
            {
                return new NullableSingle(reader.GetFloat(ordinal));
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// Get a NullableInt16 from a db col.  Must pass in the name of the column.
        /// </summary>
        ///<param name="reader">The System.Data.OleDb.OleDbDataReader.</param>
        ///<param name="columnName">The name of the column in the database table.</param>
        ///<example>
        ///<code>
        ///[C#]	
        ///while(reader.Read()){
        ///	valueType.PropertyName = OleDbHelper.GetNullableInt16FromDbCol(reader,"ColumnName"); }
        ///</code>
        ///</example>
        public static NullableInt16 GetNullableInt16FromDbCol(OleDbDataReader reader, string columnName)
        {
            // The column name must exist in the result set.
            int ordinal = reader.GetOrdinal(columnName);

            // NULL is checked first because GetInt16 throws on a null field.
            if (!reader.IsDBNull(ordinal))
            {
                return new NullableInt16(reader.GetInt16(ordinal));
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// Get a NullableInt32 from a db col.  Must pass in the name of the column.
        /// </summary>
        ///<param name="reader">The System.Data.OleDb.OleDbDataReader.</param>
        ///<param name="columnName">The name of the column in the database table.</param>
        ///<example>
        ///<code>
        ///[C#]	
        ///while(reader.Read()){
        ///	valueType.PropertyName = OleDbHelper.GetNullableInt32FromDbCol(reader,"ColumnName"); }
        ///</code>
        ///</example>
        public static NullableInt32 GetNullableInt32FromDbCol(OleDbDataReader reader, string columnName)
        {
            // The column name must exist in the result set.
            int ordinal = reader.GetOrdinal(columnName);

            // NULL is checked first because GetInt32 throws on a null field.
            if (!reader.IsDBNull(ordinal))
            {
                return new NullableInt32(reader.GetInt32(ordinal));
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// Get a NullableInt64 from a db col.  Must pass in the name of the column.
        /// </summary>
        ///<param name="reader">The System.Data.OleDb.OleDbDataReader.</param>
        ///<param name="columnName">The name of the column in the database table.</param>
        ///<example>
        ///<code>
        ///[C#]	
        ///while(reader.Read()){
        ///	valueType.PropertyName = OleDbHelper.GetNullableInt64FromDbCol(reader,"ColumnName"); }
        ///</code>
        ///</example>
        public static NullableInt64 GetNullableInt64FromDbCol(OleDbDataReader reader, string columnName)
        {
            // The column name must exist in the result set.
            int ordinal = reader.GetOrdinal(columnName);

            // NULL is checked first because GetInt64 throws on a null field.
            if (!reader.IsDBNull(ordinal))
            {
                return new NullableInt64(reader.GetInt64(ordinal));
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// Get a NullableByte from a db col.  Must pass in the name of the column.
        /// </summary>
        ///<param name="reader">The System.Data.OleDb.OleDbDataReader.</param>
        ///<param name="columnName">The name of the column in the database table.</param>
        ///<example>
        ///<code>
        ///[C#]	
        ///while(reader.Read()){
        ///	valueType.PropertyName = OleDbHelper.GetNullableByteFromDbCol(reader,"ColumnName"); }
        ///</code>
        ///</example>
        public static NullableByte GetNullableByteFromDbCol(OleDbDataReader reader, string columnName)
        {
            // The column name must exist in the result set.
            int ordinal = reader.GetOrdinal(columnName);

            // NULL is checked first because GetByte throws on a null field.
            if (!reader.IsDBNull(ordinal))
            {
                return new NullableByte(reader.GetByte(ordinal));
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// Get a NullableGuid from a db col.  Must pass in the name of the column.
        /// </summary>
        ///<param name="reader">The System.Data.OleDb.OleDbDataReader.</param>
        ///<param name="columnName">The name of the column in the database table.</param>
        ///<example>
        ///<code>
        ///[C#]	
        ///while(reader.Read()){
        ///	valueType.PropertyName = OleDbHelper.GetNullableGuidFromDbCol(reader,"ColumnName"); }
        ///</code>
        ///</example>
        public static NullableGuid GetNullableGuidFromDbCol(OleDbDataReader reader, string columnName)
        {
            // The column name must exist in the result set.
            int ordinal = reader.GetOrdinal(columnName);

            // NULL is checked first because GetGuid throws on a null field.
            if (!reader.IsDBNull(ordinal))
            {
                return new NullableGuid(reader.GetGuid(ordinal));
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// Get a NullableBoolean from a db col.  Must pass in the name of the column.
        /// </summary>
        ///<param name="reader">The System.Data.OleDb.OleDbDataReader.</param>
        ///<param name="columnName">The name of the column in the database table.</param>
        ///<example>
        ///<code>
        ///[C#]	
        ///while(reader.Read()){
        ///	valueType.PropertyName = OleDbHelper.GetNullableBooleanFromDbCol(reader,"ColumnName"); }
        ///</code>
        ///</example>
        public static NullableBoolean GetNullableBooleanFromDbCol(OleDbDataReader reader, string columnName)
        {
            // The column name must exist in the result set.
            int ordinal = reader.GetOrdinal(columnName);

            // NULL is checked first because GetBoolean throws on a null field.
            if (!reader.IsDBNull(ordinal))
            {
                return new NullableBoolean(reader.GetBoolean(ordinal));
            }
            else
            {
                return null;
            }
        }

        /// <summary>
        /// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method does *not* check for valid
        /// parameter values.
        /// </summary>
        ///<param name="oleDbCommand">The System.Data.OleDb.OleDbCommand.</param>
        ///<param name="paramName">The name of the parameter in the property.</param>
        ///<param name="val">The NullableDouble value to assign to the parameter.</param>
        /// <example>
        ///<code>
        ///[C#]	
        ///AddNullableDoubleToCommand(OleDbCommand, "NullableDouble", NullableDouble);
        ///</code>
        ///</example>
        public static void AddNullableDoubleToCommand(OleDbCommand oleDbCommand,
                                                           string paramName, NullableDouble val)
        {
            // A null reference becomes SQL NULL; any instance sends its Value.
            if (val == null)
            {
                oleDbCommand.Parameters.Add(paramName, DBNull.Value);
            }
            else
            {
                oleDbCommand.Parameters.Add(paramName, val.Value);
            }
        }

        /// <summary>
        /// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method does *not* check for valid
        /// parameter values.
        /// </summary>
        ///<param name="oleDbCommand">The System.Data.OleDb.OleDbCommand.</param>
        ///<param name="paramName">The name of the parameter in the property.</param>
        ///<param name="val">The NullableBoolean value to assign to the parameter.</param>
        /// <example>
        ///<code>
        ///[C#]	
        ///AddNullableBooleanToCommand(OleDbCommand, "NullableBoolean", NullableBoolean);
        ///</code>
        ///</example>
        public static void AddNullableBooleanToCommand(OleDbCommand oleDbCommand,
                                       string paramName, NullableBoolean val)
        {
            // A null reference becomes SQL NULL; any instance sends its Value.
            if (val == null)
            {
                oleDbCommand.Parameters.Add(paramName, DBNull.Value);
            }
            else
            {
                oleDbCommand.Parameters.Add(paramName, val.Value);
            }
        }        

        /// <summary>
        /// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method does *not* check for valid
        /// parameter values.
        /// </summary>
        ///<param name="oleDbCommand">The System.Data.OleDb.OleDbCommand.</param>
        ///<param name="paramName">The name of the parameter in the property.</param>
        ///<param name="val">The NullableDecimal value to assign to the parameter.</param>
        /// <example>
        ///<code>
        ///[C#]	
        ///AddNullableDecimalToCommand(OleDbCommand, "Price", Price);
        ///</code>
        ///</example>
        public static void AddNullableDecimalToCommand(OleDbCommand oleDbCommand,
                                                             string paramName, NullableDecimal val)
        {
            // Both branches set the Decimal type explicitly, so NULL and non-NULL values are bound
            // with the same provider type.
            if (val == null)
            {
                // DBNull.Value carries no type, so the type is fixed here rather than inferred.
                OleDbParameter param = new OleDbParameter(paramName, OleDbType.Decimal);
                param.Value = DBNull.Value;
                oleDbCommand.Parameters.Add(param);
            }
            else
            {
                // The value is assigned after the type is set, so it is sent as Decimal.
                OleDbParameter param = new OleDbParameter(paramName, OleDbType.Decimal);
                param.Value = val.Value;
                oleDbCommand.Parameters.Add(param);
            }
        }

        /// <summary>
        /// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method does *not* check for valid
        /// parameter values.
        /// </summary>
        ///<param name="oleDbCommand">The System.Data.OleDb.OleDbCommand.</param>
        ///<param name="paramName">The name of the parameter in the property.</param>
        ///<param name="val">The NullableSingle value to assign to the parameter.</param>
        /// <example>
        ///<code>
        ///[C#]	
        ///AddNullableSingleToCommand(OleDbCommand, "NullableSingle", NullableSingle);
        ///</code>
        ///</example>
        public static void AddNullableSingleToCommand(OleDbCommand oleDbCommand,
                                                string paramName, NullableSingle val)
        {
            // A null reference becomes SQL NULL; any instance sends its Value.
            if (val == null)
            {
                oleDbCommand.Parameters.Add(paramName, DBNull.Value);
            }
            else
            {
                oleDbCommand.Parameters.Add(paramName, val.Value);
            }
        }

        /// <summary>
        /// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method does *not* check for valid
        /// parameter values.
        /// </summary>
        ///<param name="oleDbCommand">The System.Data.OleDb.OleDbCommand.</param>
        ///<param name="paramName">The name of the parameter in the property.</param>
        ///<param name="val">The NullableInt16 value to assign to the parameter.</param>
        /// <example>
        ///<code>
        ///[C#]	
        ///AddNullableInt16ToCommand(OleDbCommand, "NullableInt16", NullableInt16);
        ///</code>
        ///</example>
        public static void AddNullableInt16ToCommand(OleDbCommand oleDbCommand,
                                               string paramName, NullableInt16 val)
        {
            // A null reference becomes SQL NULL; any instance sends its Value.
            if (val == null)
            {
                oleDbCommand.Parameters.Add(paramName, DBNull.Value);
            }
            else
            {
                oleDbCommand.Parameters.Add(paramName, val.Value);
            }
        }

        /// <summary>
        /// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method does *not* check for valid
        /// parameter values.
        /// </summary>
        ///<param name="oleDbCommand">The System.Data.OleDb.OleDbCommand.</param>
        ///<param name="paramName">The name of the parameter in the property.</param>
        ///<param name="val">The NullableByte value to assign to the parameter.</param>
        /// <example>
        ///<code>
        ///[C#]	
        ///AddNullableByteToCommand(OleDbCommand, "NullableByte", NullableByte);
        ///</code>
        ///</example>
        public static void AddNullableByteToCommand(OleDbCommand oleDbCommand,
                                              string paramName, NullableByte val)
        {
            // A null reference becomes SQL NULL; any instance sends its Value.
            if (val == null)
            {
                oleDbCommand.Parameters.Add(paramName, DBNull.Value);
            }
            else
            {
                oleDbCommand.Parameters.Add(paramName, val.Value);
            }
        }

        /// <summary>
        /// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method does *not* check for valid
        /// parameter values.
        /// </summary>
        ///<param name="oleDbCommand">The System.Data.OleDb.OleDbCommand.</param>
        ///<param name="paramName">The name of the parameter in the property.</param>
        ///<param name="val">The NullableByte value to assign to the parameter.</param>
        /// <example>
        ///<code>
        ///[C#]	
        ///AddTinyIntToCommand(OleDbCommand, "TinyInt", TinyInt);
        ///</code>
        ///</example>
        public static void AddTinyIntToCommand(OleDbCommand oleDbCommand,
                                                    string paramName, NullableByte val)
        {
            // Both branches use UnsignedTinyInt, so NULL and non-NULL values are bound as the same
            // provider type.
            if (val == null)
            {
                // The type is fixed explicitly because DBNull.Value alone gives the provider no
                // type.
                OleDbParameter param = new OleDbParameter(paramName, OleDbType.UnsignedTinyInt);
                param.Value = DBNull.Value;
                oleDbCommand.Parameters.Add(param);
            }
            else
            {
                OleDbParameter param = new OleDbParameter(paramName, OleDbType.UnsignedTinyInt);
                param.Value = val.Value;
                oleDbCommand.Parameters.Add(param);
            }
        }

        /// <summary>
        /// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method does *not* check for valid
        /// parameter values.
        /// </summary>
        ///<param name="oleDbCommand">The System.Data.OleDb.OleDbCommand.</param>
        ///<param name="paramName">The name of the parameter in the property.</param>
        ///<param name="val">The value to assign to the parameter.</param>
        /// <example>
        ///<code>
        ///[C#]	
        ///AddBinaryToCommand(OleDbCommand, "Binary", Binary);
        ///</code>
        ///</example>
        public static void AddBinaryToCommand(OleDbCommand oleDbCommand,
                                                  string paramName, byte[] val)
        {
            // Both branches use Binary, so a NULL is typed the same way as a value.
            if (val == null)
            {
                // DBNull.Value carries no type, so Binary is set explicitly.
                OleDbParameter param = new OleDbParameter(paramName, OleDbType.Binary);
                param.Value = DBNull.Value;
                oleDbCommand.Parameters.Add(param);
            }
            else
            {
                OleDbParameter param = new OleDbParameter(paramName, OleDbType.Binary);
                // The array is bound as Binary. An empty array is sent as a zero-length value, not
                // as NULL.
                param.Value = val;
                oleDbCommand.Parameters.Add(param);
            }
        }

        /// <summary>
        /// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method does *not* check for valid
        /// parameter values.
        /// </summary>
        ///<param name="oleDbCommand">The System.Data.OleDb.OleDbCommand.</param>
        ///<param name="paramName">The name of the parameter in the property.</param>
        ///<param name="val">The value to assign to the parameter.</param>
        /// <example>
        ///<code>
        ///[C#]	
        ///AddVarBinaryToCommand(OleDbCommand, "VarBinary", VarBinary);
        ///</code>
        ///</example>
        public static void AddVarBinaryToCommand(OleDbCommand oleDbCommand,
                                                       string paramName, byte[] val)
        {
            // Both branches use VarBinary, so a NULL is typed the same way as a value.
            if (val == null)
            {
                // DBNull.Value carries no type, so VarBinary is set explicitly.
                OleDbParameter param = new OleDbParameter(paramName, OleDbType.VarBinary);
                param.Value = DBNull.Value;
                oleDbCommand.Parameters.Add(param);
            }
            else
            {
                OleDbParameter param = new OleDbParameter(paramName, OleDbType.VarBinary);
                param.Value = val;
                oleDbCommand.Parameters.Add(param);
            }
        }

        /// <summary>
        /// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method does *not* check for valid
        /// parameter values.
        /// </summary>
        ///<param name="oleDbCommand">The System.Data.OleDb.OleDbCommand.</param>
        ///<param name="paramName">The name of the parameter in the property.</param>
        ///<param name="val">The NullableGuid value to assign to the parameter.</param>
        /// <example>
        ///<code>
        ///[C#]	
        ///AddNullableGuidToCommand(OleDbCommand, "NullableGuid", NullableGuid);
        ///</code>
        ///</example>
        public static void AddNullableGuidToCommand(OleDbCommand oleDbCommand,
                                              string paramName, NullableGuid val)
        {
            // A null reference becomes SQL NULL; any instance sends its Value.
            if (val == null)
            {
                oleDbCommand.Parameters.Add(paramName, DBNull.Value);
            }
            else
            {
                oleDbCommand.Parameters.Add(paramName, val.Value);
            }
        }

        /// <summary>
        /// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method does *not* check for valid
        /// parameter values.
        /// </summary>
        ///<param name="oleDbCommand">The System.Data.OleDb.OleDbCommand.</param>
        ///<param name="paramName">The name of the parameter in the property.</param>
        ///<param name="val">The NullableInt64 value to assign to the parameter.</param>
        /// <example>
        ///<code>
        ///[C#]	
        ///AddNullableInt64ToCommand(OleDbCommand, "NullableInt64", NullableInt64);
        ///</code>
        ///</example>
        public static void AddNullableInt64ToCommand(OleDbCommand oleDbCommand,
                                               string paramName, NullableInt64 val)
        {
            // A null reference becomes SQL NULL; any instance sends its Value.
            if (val == null)
            {
                oleDbCommand.Parameters.Add(paramName, DBNull.Value);
            }
            else
            {
                oleDbCommand.Parameters.Add(paramName, val.Value);
            }
        }

        /// <summary>
        /// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method does *not* check for valid
        /// parameter values.
        /// </summary>
        ///<param name="oleDbCommand">The System.Data.OleDb.OleDbCommand.</param>
        ///<param name="paramName">The name of the parameter in the property.</param>
        ///<param name="val">The value to assign to the parameter.</param>
        /// <example>
        ///<code>
        ///[C#]	
        ///AddObjectToCommand(OleDbCommand, "Object", Object);
        ///</code>
        ///</example>
        public static void AddObjectToCommand(OleDbCommand oleDbCommand,
                                          string paramName, object val)
        {
            // Only a C# null is mapped to DBNull.Value. A value that is already DBNull.Value
            // passes through unchanged to the same effect.
            if (val == null)
            {
                oleDbCommand.Parameters.Add(paramName, DBNull.Value);
            }
            else
            {
                // The parameter type is inferred from the runtime type of the value.
                oleDbCommand.Parameters.Add(paramName, val);
            }
        }

        /// <summary>
        /// Get a double from a db col.  Must pass in the name of the column.
        /// </summary>
        ///<param name="reader">The System.Data.OleDb.OleDbDataReader.</param>
        ///<param name="columnName">The name of the column in the database table.</param>
        ///<example>
        ///<code>
        ///[C#]	
        ///while(reader.Read()){
        ///	valueType.PropertyName = OleDbHelper.GetDoubleFromDbCol(reader,"ColumnName"); }
        ///</code>
        ///</example>

        public static double GetDoubleFromDbCol(OleDbDataReader reader, string columnName)
        {
            // There is no NULL check, so a NULL field throws. The field must already be Double.
            int ordinal = reader.GetOrdinal(columnName);

            return reader.GetDouble(ordinal);
        }

        /// <summary>
        /// Adds an OleDbParameter to the OleDbCommand's Parameters collection.  To reduce overhead this helper method does *not* check for valid
        /// parameter values.
        /// </summary>
        ///<param name="oleDbCommand">The System.Data.OleDb.OleDbCommand.</param>
        ///<param name="paramName">The name of the parameter in the property.</param>
        ///<param name="val">The value to assign to the parameter.</param>
        /// <example>
        ///<code>
        ///[C#]	
        ///AddDoubleToCommand(OleDbCommand, "Double", Double);
        ///</code>
        ///</example>
        public static void AddDoubleToCommand(OleDbCommand oleDbCommand,
                                                       string paramName, double val)
        {
            // The parameter type is inferred from the double.
            oleDbCommand.Parameters.Add(paramName, val);
        }



        #endregion

    }
}
