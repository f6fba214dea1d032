/*
 * Writes an object, or each element of an array, as quoted CSV rows and reads such rows back into
 * new instances. Columns are matched to public instance fields first and then to read-write
 * properties. The constructor captures the member lists once, and writing and index-based reading
 * walk them with the same filters and in the same order. Reading uses a hand-written parser built
 * in layers: GetNextChar buffers the reader, GetNextItem splits off one field using the EOS and
 * EOL flags, and GetNextRow gathers fields into a row. GetObjectValueFromString then converts each
 * field through the target type's Parse(string).
 */
using System;
using System.Collections;
using System.Diagnostics;
using System.IO;
using System.Reflection;
using System.Text;
using IxlaZo.Common;

namespace IxlaZo.Serialization
{
	/// <summary> 
	/// Serializes objects to comma-separated values and deserializes them back using reflection.
	/// </summary>
	public class CsvSerializer
	{
		/// <summary>
		/// These lists are shared by row output, header output and both mapping modes, and
		/// RemovePropertySerializer edits them in place.
		/// </summary>
		protected ArrayList allProperties;
		protected ArrayList allFields;
		protected Type objectType;
		/// <summary>
		/// When true, GetNextRow turns each zero-length field into null, so an empty unquoted field
		/// and a quoted empty string both read back as null.
		/// </summary>
		private bool missingValuesAsNull = true;
		/// <summary>
		/// When true, a null value for a type with Parse becomes that type's default instance, for
		/// example 0 for int, instead of throwing.
		/// </summary>
		private bool acceptNullValueTypes = false;

		/// <summary>
		/// Written after every row; the parser does not use it and accepts \n, \r or \r\n as a line
		/// end whatever its value.
		/// </summary>
		protected string m_endOfLine = "\r\n"; // CRLF

		/// <summary>
		/// Parser state lives on the instance between calls. EOS means the reader gave no more
		/// characters. EOL means the last field ended a line, so the next GetNextItem call reports
		/// the end of the row with null. pos is the next unread index in buffer, and length is how
		/// many characters the last read filled.
		/// </summary>
		private bool EOS=false;
		private bool EOL=false;
		private char[] buffer = new char[4096];
		private int pos = 0;
		private int length = 0;
	
		public CsvSerializer(Type objectType)
		{
			this.objectType = objectType;

			if(objectType.IsArray)
			{
				allProperties = new ArrayList(objectType.GetElementType().GetProperties());
				allFields = new ArrayList(objectType.GetElementType().GetFields());
			}
			else
			{
				allProperties = new ArrayList(objectType.GetProperties());
				allFields = new ArrayList(objectType.GetFields());
			}
		}

		/// <summary>
		/// Removes a property serializer by the name of the property.
		/// </summary>
		/// <param name="propertyName">The name of the property to remove serialization for.</param>
		public void RemovePropertySerializer(string propertyName)
		{
			// Properties are searched before fields and only the first match is removed; returning
			// right after Remove keeps the foreach from advancing over a list that has just
			// changed.
			foreach(PropertyInfo pi in this.allProperties)
			{		
				if(pi.Name == propertyName)
				{
					this.allProperties.Remove(pi);
					return;
				}
			}

			foreach(FieldInfo fi in this.allFields)
			{		
				if(fi.Name == propertyName)
				{
					this.allFields.Remove(fi);
					return;
				}
			}
		}

		/// <summary>
		/// Serializes an object.
		/// </summary>
		/// <param name="textWriter">The text writer to which to serialize the object.</param>
		/// <param name="source">The object to serialize.</param>
		public void Serialize(TextWriter textWriter, object source)
		{
			Serialize(textWriter, source, true);
		}

		public void Serialize(TextWriter textWriter, object source, bool includeHeaderRow)
		{
			if(includeHeaderRow)
			{
				textWriter.Write(GetHeaderRow());
			}

			if(source.GetType().IsArray)
			{
				foreach(object obj in (Array)source)
				{
					textWriter.Write(GetObjectAsCsvLine(obj));
				}
			}
			else
			{
				textWriter.Write(GetObjectAsCsvLine(source));
			}
		}

		private string GetPropertyValueAsCsvString(PropertyInfo propertyInfo, object obj)
		{
			object value = propertyInfo.GetValue(obj, null);

			// A null member writes nothing between the commas, while any non-null value is quoted,
			// so an empty string is written as two quote characters.
			if(value == null)
			{
				return "";
			}
	
			string strValue = value.ToString();
			return GetStringAsCsvString(strValue);
		}

		private string GetFieldValueAsCsvString(FieldInfo fieldInfo, object obj)
		{
			object value = fieldInfo.GetValue(obj);

			if(value == null)
			{
				return "";
			}

			string strValue = value.ToString();
			return GetStringAsCsvString(strValue);
		}

		private string GetStringAsCsvString(string stringValue)
		{
			if(stringValue == null)
			{
				return "";
			}
			else
			{
				return "\"" + stringValue.Replace("\"","\"\"") + "\"";
			}
		}

		private string GetObjectAsCsvLine(object obj)
		{
			StringBuilder sb = new StringBuilder();

			// Despite its name, first is true once any column has been written and decides the
			// comma before each later one; it carries over from the field loop into the property
			// loop.
			bool first = false;

			foreach(FieldInfo fi in allFields)
			{
				// These filters and their order must match GetHeaderRow and MapValuesByIndex,
				// because index mapping pairs the nth value with the nth member that passes them.
				if(fi.IsPublic && !fi.IsStatic)
				{
					if(first)
					{
						sb.Append(",");
					}

					sb.Append(this.GetFieldValueAsCsvString(fi, obj));
					first = true;
				}
			}

			foreach(PropertyInfo pi in allProperties)
			{
				if(pi.CanRead && pi.CanWrite)
				{
					if(first)
					{
						sb.Append(",");
					}

					sb.Append(this.GetPropertyValueAsCsvString(pi, obj));
					first = true;
				}
			}

			sb.Append(m_endOfLine);
			return sb.ToString();
		}

		private string GetHeaderRow()
		{

			StringBuilder sb = new StringBuilder();
		
			bool first = false;

			foreach(FieldInfo fi in allFields)
			{
				if(fi.IsPublic && !fi.IsStatic)
				{
					if(first)
					{
						sb.Append(",");
					}

					sb.Append(this.GetStringAsCsvString(fi.Name));
					first = true;
				}
			}

			foreach(PropertyInfo pi in allProperties)
			{
				if(pi.CanRead && pi.CanWrite)
				{
					if(first)
					{
						sb.Append(",");
					}

					sb.Append(this.GetStringAsCsvString(pi.Name));
					first = true;
				}
			}

			sb.Append(m_endOfLine);
			return sb.ToString();
		}

		public string EndOfLine
		{
			get
			{
				return this.m_endOfLine;
			}
			set
			{
				this.m_endOfLine = value;
			}
		}

		/// <summary>
		/// Deserialize the provided source text into a new instance of the object type defined by the serializer.
		/// </summary>
		/// <param name="textReader">The text from which to deserialize the object.</param>
		public object Deserialize(TextReader textReader)
		{
			return Deserialize(textReader, true);
		}

		/// <summary>
		/// Deserialize the provided source text into a new instance of the object type defined by the serializer.
		/// </summary>
		/// <param name="textReader">The text from which to deserialize the object.</param>
		/// <param name="isHeaderIncluded">Indicates whether the CSV includes a header row.</param>
		public object Deserialize(TextReader textReader, bool isHeaderIncluded)
		{
			// Only the two flags are reset here; the buffer position and fill count carry over, so
			// calls on one serializer share that state.
			EOS=false;
			EOL=false;

			string[] lineValues;

			IDictionary columnIndexHeaders = null;
			// The header row becomes a map from column position to name, e.g. Id,Name gives 0 to
			// Id and 1 to Name; its presence switches mapping from position to name.
			if(isHeaderIncluded)
			{
				string[] columnHeaders = GetNextRow(textReader);
				columnIndexHeaders = new Hashtable();
				int index=0;
				foreach(string s in columnHeaders)
				{
					columnIndexHeaders.Add(index++, s);
				}
			}

			object result = null;
			if(objectType.IsArray)
			{
				int rowIndex=0;
				ArrayList newItems = new ArrayList();
				try
				{
					// rowIndex counts the data rows already parsed, excluding the header, so a
					// failure in the first data row is reported as row 0.
					while((lineValues = GetNextRow(textReader)) != null)
					{
						newItems.Add(GetObjectFromLineValues(lineValues, columnIndexHeaders));
						rowIndex++;
					}
				}
				catch(Exception ex)
				{
					throw new Exception("Error deserializing row " + rowIndex + ".", ex);
				}

				// With no data rows the result stays null rather than being an empty array.
				if(newItems.Count > 0)
				{
					result = Array.CreateInstance(objectType.GetElementType(), newItems.Count);

					int i=0;
					foreach(object objItem in newItems)
					{
						((Array)result).SetValue(objItem, i++);
					}
				}
			}
			else
			{
				lineValues = GetNextRow(textReader);
				Debug.Assert(lineValues != null, "Can't find any lines to parse into an object.");

				result = GetObjectFromLineValues(lineValues, columnIndexHeaders);
			}

			return result;
		}

		private object GetObjectFromLineValues(string[] lineValues, IDictionary columnIndexHeaders)
		{
			Type createdType;
			if(objectType.IsArray)
			{
				createdType = objectType.GetElementType();
			}
			else
			{
				createdType = objectType;
			}

			object result = null;

			// An empty type list selects the public parameterless constructor; members that no
			// column maps keep the values that constructor gives them.
			ConstructorInfo ctorInfo = createdType.GetConstructor(new System.Type[] {});

			if(ctorInfo != null)
			{
				result = ctorInfo.Invoke(null);
			}
			else
			{
				throw new Exception("To use the CSV deserializer the target object must have a no argument constructor.");
			}

			if(columnIndexHeaders != null)
			{
				this.MapValuesByHeader(result, lineValues, columnIndexHeaders);
			}
			else
			{
				this.MapValuesByIndex(result, lineValues);
			}

			return result;
		}

		/// <summary>
		/// After each member the index is checked, so a short row stops mapping early and leaves
		/// the remaining members as constructed.
		/// </summary>
		private void MapValuesByIndex(object newItem, string[] lineValues)
		{
			int lineValuesIndex = 0;

			foreach(FieldInfo fi in allFields)
			{
				if(fi.IsPublic && !fi.IsStatic)
				{
					fi.SetValue(newItem, this.GetObjectValueFromString(fi.FieldType, lineValues[lineValuesIndex++], fi.Name));
				}

				if(lineValuesIndex >= lineValues.Length)
				{
					return;
				}
			}

			foreach(PropertyInfo pi in allProperties)
			{
				if(pi.CanRead && pi.CanWrite)
				{
					pi.SetValue(newItem, this.GetObjectValueFromString(pi.PropertyType, lineValues[lineValuesIndex++], pi.Name), null);
				}

				if(lineValuesIndex >= lineValues.Length)
				{
					return;
				}
			}
		}

		/// <summary>
		/// Each column that has a header is matched by exact, case-sensitive name; columns with no
		/// matching member, or lying beyond the header count, are skipped.
		/// </summary>
		private void MapValuesByHeader(object newItem, string[] lineValues, IDictionary columnIndexHeaders)
		{
			for(int lineValuesIndex=0; lineValuesIndex < lineValues.Length; lineValuesIndex++)
			{
				if(columnIndexHeaders.Contains(lineValuesIndex))
				{
					bool set = false;
					string fieldName = (string)columnIndexHeaders[lineValuesIndex];

					foreach(FieldInfo fi in allFields)
					{
						if(fi.IsPublic && !fi.IsStatic)
						{
							if(fi.Name == fieldName)
							{
								fi.SetValue(newItem, this.GetObjectValueFromString(fi.FieldType, lineValues[lineValuesIndex], fi.Name));						
								set = true;
								break;
							}
						}
					}

					if(!set)
					{
						foreach(PropertyInfo pi in allProperties)
						{
							if(pi.CanRead && pi.CanWrite)
							{
								if(pi.Name == fieldName)
								{
									pi.SetValue(newItem, this.GetObjectValueFromString(pi.PropertyType, lineValues[lineValuesIndex], pi.Name), null);
									break;
								}
							}
						}
					}
				}
			}
		}

		/// <summary>
		/// If the type implements a static public member named 'Parse', attempts to to convert the provided string into an
		/// instance of the object type by calling that method.
		/// </summary>
		private object GetObjectValueFromString(Type outputType, string stringValue, string fieldName)
		{
			// Nullable<T> targets take null directly and otherwise parse as T, e.g. 5 for int?
			// becomes 5.
			Type underlyingType = Nullable.GetUnderlyingType(outputType);
			if(underlyingType != null)
			{
				if(stringValue == null)
				{
					return null;
				}
				outputType = underlyingType;
			}

			if(outputType == typeof(string))
			{
				return stringValue;
			}
			
			if(outputType == typeof(System.Guid))
			{
				if(stringValue != null)
				{
					return new Guid(stringValue);
				}
				else
				{
					return new Guid("00000000000000000000000000000000");
				}
			}
			else
			{
				//Try and convert to indicated output type.
				Type[] paramTypeList = {typeof(string)};
				// The lookup needs a public Parse taking one string. For int, decimal, DateTime
				// and bool that Parse uses the current culture, as does the ToString used when
				// writing.
				MethodInfo pi = outputType.GetMethod("Parse", paramTypeList);

				if(pi != null)
				{
					if(stringValue == null)
					{
						// Example: with MissingValuesAsNull on, an empty Age column for an int
						// property gives 0 here, and otherwise the exception naming Age.
						if(this.acceptNullValueTypes)
						{
							//	Return a new instance of the value type, i.e. 'implicit null values'.
							return Activator.CreateInstance(outputType);
						}

						throw new Exception("Null values may not be assigned to the " + fieldName + " field.");
					}
					
					object[] p = {stringValue};
					return pi.Invoke(null, p);
				}
				else
				{
					throw new Exception("Type of " + outputType.Name + " does not support parsing string values.");
				}
			}
		}

		/// <summary>
		/// A custom CSV parser that allows multiple-line and embedded commas in the column data.
		/// </summary>
		private string[] GetNextRow(TextReader stream)
		{
			// A null from GetNextItem ends the row; if no field was read first, the stream is
			// exhausted, and the null tells Deserialize that no rows remain.
			ArrayList row = new ArrayList();

			while(true)
			{
				string value = this.GetNextItem(stream);

				if(value == null)
				{
					return (row.Count == 0 ? null : (string[])row.ToArray(typeof(string)));
				}

				if(this.missingValuesAsNull && value != null && value.Length == 0)
				{
					//An 'empty' column means that we want to set an explicit null on
					//the specified value (which presumably accepts nulls).
					row.Add(null);
				}
				else
				{
					row.Add(value);
				}
			}
		}	

		/// <summary>
		/// Fetches the next valid comma-separated substring from the text file.
		/// </summary>
		private string GetNextItem(TextReader stream)
		{
			// The previous call ended its field at a line break, so this call reports the end of
			// that row instead of reading.
			if(EOL)
			{
				EOL=false;
				return null;
			}

			bool quoted = false;
			bool startOfField = true;
			bool quoteSeen = false;
			StringBuilder sb = new StringBuilder();

			while(true)
			{
				char nextChar = this.GetNextChar(true, stream);
				
				if(EOS)
				{
					return (sb.Length > 0 ? sb.ToString() : null);
				}

				// A comma ends the field unless it lies inside an open quoted section; after the
				// closing quote (quoteSeen) a comma ends the field again.
				if((quoteSeen || !quoted) && (nextChar == ',' ))
				{
					return sb.ToString();
				}
				
				// A line break ends the field and sets EOL, and \r followed by \n is consumed as
				// one break; inside open quotes, breaks are kept as data, which allows multi-line
				// values.
				if((startOfField || quoteSeen || !quoted) && (nextChar == '\n' || nextChar == '\r'))
				{					
					EOL=true;
					
					if(nextChar == '\r' && this.GetNextChar(false, stream) == '\n')
					{
						this.GetNextChar(true, stream);
					}

					return sb.ToString();
				}

				if(startOfField && !quoted && (nextChar == ' '))
				{
					continue;
				}

				if(startOfField && nextChar == '"')
				{
					quoted = true;
					startOfField = false;
					continue; // so we don't include the actual quote
				}

				if(startOfField)
				{
					startOfField = false;
					sb.Append(nextChar);
					continue;
				}		

				// Inside quotes, the next character is peeked without being consumed: a second
				// quote is appended as one literal quote, and anything else closes the quoted
				// section. Example: the input "a,""b""" yields a,"b".
				if(quoted && nextChar == '"')
				{
					if(this.GetNextChar(false, stream) == '"')
					{
						// Doubled quotes mean include a single quote in the data
						sb.Append(this.GetNextChar(true, stream));
						continue;
					}

					quoteSeen = true;
					continue;
				}

				sb.Append(nextChar);
			}
		}

		/// <summary>
		/// Refills the 4096-char buffer from the reader when it is used up; when eat is false it
		/// peeks without advancing. An empty read sets EOS and returns '\0', and callers test EOS
		/// rather than the character.
		/// </summary>
		private char GetNextChar(bool eat, TextReader stream)
		{
			if(this.pos >= this.length)
			{
				this.length = stream.ReadBlock(buffer, 0, buffer.Length);

				if (this.length == 0)
				{
					EOS = true;
					return '\0';
				}

				this.pos = 0;
			}
		
			if(eat)
			{
				return this.buffer[this.pos++];
			}

			return this.buffer[this.pos];
		}

		public bool MissingValuesAsNull
		{
			get
			{
				return missingValuesAsNull;
			}
			set
			{
				this.missingValuesAsNull = value;
			}
		}

		public bool AcceptNullValueTypes
		{
			get
			{
				return this.acceptNullValueTypes;
			}
			set
			{
				this.acceptNullValueTypes = value;
			}
		}
	}
}
