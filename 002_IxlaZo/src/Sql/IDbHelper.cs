/*
 * Contract for reading typed values from IDataReader columns by name and adding typed parameters
 * to an IDbCommand. Strings, bytes and the two nullable integer types each have both a read and an
 * add.
 */
using System.Data;

using IxlaZo.Common;


namespace IxlaZo.Sql
{
	public interface IDbHelper
	{
		string GetStringFromDbCol(IDataReader reader, string columnName);

		byte[] GetBytesFromDbCol(IDataReader reader, string columnName);

		object GetObjectFromDbCol(IDataReader reader, string columnName);

        void AddStringToCommand(IDbCommand dbCommand, string paramName, string stringValue);
			
        void AddBytesToCommand(IDbCommand dbCommand, string paramName, byte[] val);

        /// <summary>
        /// Timestamp values are passed as byte arrays, the same type AddBytesToCommand takes.
        /// </summary>
        void AddTimestampToCommand(IDbCommand dbCommand, string paramName, byte[] val);

		NullableInt GetNullableIntFromDbCol(IDataReader reader, string columnName);

        void AddNullableIntToCommand(IDbCommand IDbCommand, string paramName, NullableInt val);

		NullableInteger GetNullableIntegerFromDbCol(IDataReader reader, string columnName);

        void AddNullableIntegerToCommand(IDbCommand dbCommand, string paramName, NullableInteger val);

	}

}
