using System;
using System.Collections;
using System.Drawing;
using System.Windows.Forms;
using System.Globalization;
using IxlaZo.Common;

namespace IxlaZo.Grid
{
	/// <summary>
	/// Static helpers that size grid columns to fit their contents and read or write object members
	/// by name, for objects that may expose public fields as well as properties.
	/// </summary>
	public class DataGridHelper
	{
		private const int INITIAL_MULTI_COLUMN_WIDTH = 250;

		public DataGridHelper()
		{
		}

        public static void MaximizeColumnWidths(DataGrid dataGrid, string tableName)
		{
			MaximizeColumnWidths(dataGrid, tableName, INITIAL_MULTI_COLUMN_WIDTH);
		}

		/// <summary>
		/// Columns whose MappingName is null or empty are skipped and keep their current width.
		/// </summary>
		public static void MaximizeColumnWidths(DataGrid dataGrid, string tableName, int initialMultilineWidth)
		{
			int numCols = dataGrid.TableStyles[tableName].GridColumnStyles.Count;
			foreach (DataGridColumnStyle style in dataGrid.TableStyles[tableName].GridColumnStyles)
			{
				if (style.MappingName != null && style.MappingName.Length > 0)
				{
					MaximizeColumnWidth(dataGrid, tableName, style.MappingName, initialMultilineWidth);
				}
			}
		}

        public static void MaximizeColumnWidth(DataGrid dataGrid, string tableName, string columnName)
		{
			MaximizeColumnWidth(dataGrid, tableName, columnName, INITIAL_MULTI_COLUMN_WIDTH);
		}

        /// <summary>
        /// The new width is the widest of the header text and every row's text, plus one space
        /// width as padding.
        /// </summary>
        public static void MaximizeColumnWidth(DataGrid dataGrid, string tableName, string columnName, int initialMultilineWidth)
		{
			int width = LongestField(dataGrid, tableName, columnName, initialMultilineWidth);
			dataGrid.TableStyles[tableName].GridColumnStyles[columnName].Width = width;
		}

        /// <summary>
        /// Requires the grid's DataSource to be an IList. Every row is read through GetFieldValue,
        /// so a mapping name with no matching member throws instead of being skipped.
        /// </summary>
        private static int LongestField(DataGrid dataGrid, string tableName, string columnName, int initialMultilineWidth)
		{
			CurrencyManager cmanager = (CurrencyManager) dataGrid.BindingContext [dataGrid.DataSource, dataGrid.DataMember];
			int maxWidth = 0;

			//get the width of the space in this grids font
			Graphics g = dataGrid.CreateGraphics();
			// Added once to the final width as padding. For example, a header of 60 px, a widest
			// value of 85 px and a space of 4 px give a column of 89 px.
			int spaceWidth = (int) Math.Ceiling(g.MeasureString(" ", dataGrid.Font).Width);

			int curWidth;
			string curValue;
			IList rows = (IList)dataGrid.DataSource;
			int numRows = rows.Count;

			//Get the width of the column header by itself
			maxWidth = (int) Math.Ceiling(g.MeasureString(dataGrid.TableStyles[tableName].GridColumnStyles[columnName].HeaderText, dataGrid.Font).Width);

			//now check each of the rows
			DataGridColumnStyle curColumnStyle = dataGrid.TableStyles[tableName].GridColumnStyles[columnName];

			// This is an exact type test, so subclasses of these two styles are measured by the
			// generic branch below. Only the longest display value is measured, not the rows, and
			// the three leading spaces widen that measurement.
			if (curColumnStyle.GetType() == typeof(DataGridLookupTextBoxColumn)
                || curColumnStyle.GetType() == typeof(DataGridComboBoxColumn))
            {
				curValue = "   " + ((DataGridLookupTextBoxColumn)curColumnStyle).GetLongestDisplayValue();
				curWidth = (int) Math.Ceiling(g.MeasureString(curValue, dataGrid.Font).Width);
				if (curWidth > maxWidth)
				{
					maxWidth = curWidth;
				}
			}
            else if (curColumnStyle is DataGridNullableDateTimePickerColumn)
			{
                DataGridNullableDateTimePickerColumn curNDTPColumn = (DataGridNullableDateTimePickerColumn)curColumnStyle;
				string dateFormat = curNDTPColumn.DateFormat;
				int extraWidth = 0;
				// Editable date columns add 20 px to every measured value. Disabled ones are
				// measured as plain text.
				if (!curNDTPColumn.Disabled)
					extraWidth = 20;

				//check each row for the max width
				for (int j = 0; j < numRows; j++)
				{
					curValue = "";
                    // When the column is bound to an INullableDateTime member, a null value counts
                    // as empty text, so an empty row measures only extraWidth.
                    if (curNDTPColumn.IRazorNullableType != null)
					{
						INullableDateTime razorType = (INullableDateTime)GetFieldValue(rows[j], columnName);
						if (razorType != null)
							curValue = razorType.ToString(dateFormat);
					}
					else
					{
						object val = GetFieldValue(rows[j], columnName);
						if (val != null)
						{
							// Requires the member to hold a boxed DateTime. Any other type throws
							// InvalidCastException.
							DateTime dateTimeVal = (DateTime)val;
							curValue = dateTimeVal.ToString(dateFormat);
						}
						else
							curValue = "";
					}
					curWidth = ((int) Math.Ceiling(g.MeasureString(curValue, dataGrid.Font).Width)) + extraWidth;
					if (curWidth > maxWidth)
					{
						maxWidth = curWidth;
					}
				}
			}
            else if (curColumnStyle is DataGridDateTimePickerColumn)
			{
                DataGridDateTimePickerColumn curDTPColumn = (DataGridDateTimePickerColumn)curColumnStyle;
				string dateFormat = null;
				int extraWidth = 0;
				if (!curDTPColumn.Disabled)
					extraWidth = 20;
				// Custom formats use the picker's own CustomFormat. The others map to the current
				// culture's patterns, so widths follow the locale the picker displays in.
				if (curDTPColumn.DateFormat == DateTimePickerFormat.Custom)
				{
					dateFormat = curDTPColumn.DateTimePicker.CustomFormat;
				}
				else
				{
					CultureInfo ci = CultureInfo.CurrentCulture;
					DateTimeFormatInfo dtfi = ci.DateTimeFormat;
					switch (curDTPColumn.DateFormat)
					{
						case DateTimePickerFormat.Long:
							dateFormat = dtfi.LongDatePattern;
							break;
						case DateTimePickerFormat.Short:
							dateFormat = dtfi.ShortDatePattern;
							break;
						case DateTimePickerFormat.Time:
							dateFormat = dtfi.ShortTimePattern;
							break;
						default:
							dateFormat = "MM/dd/yyyy";
							break;
					}
				}

				//check each row for the max width
				for (int j = 0; j < numRows; j++)
				{
					object val = GetFieldValue(rows[j], columnName);
					if (val != null)
					{
						DateTime dateTimeVal = (DateTime)val;
						curValue = dateTimeVal.ToString(dateFormat);
					}
					else
						curValue = "";
					curWidth = ((int) Math.Ceiling(g.MeasureString(curValue, dataGrid.Font).Width)) + extraWidth;
					if (curWidth > maxWidth)
					{
						maxWidth = curWidth;
					}
				}
			}
			else
			{
				//check each row for the max width
				for (int j = 0; j < numRows; j++)
				{
					curValue = GetFieldStringValue(rows[j], columnName);
					curWidth = (int) Math.Ceiling(g.MeasureString(curValue, dataGrid.Font).Width);
					if (curWidth > maxWidth)
					{
						maxWidth = curWidth;
					}
				}
			}

			//are we generating a multiline column?
			if (curColumnStyle.GetType() == typeof(DataGridMultiLineTextBoxColumn) && (maxWidth + spaceWidth > initialMultilineWidth))
			{
				return initialMultilineWidth;
			}
			else
			{
				return maxWidth + spaceWidth;
			}
		}

        /// <summary>
        /// Returns a string value for the given property or field name on the object.
        /// This will raise an exception if the field is not found.
        /// </summary>
        /// <param name="item">The object to get the string value for</param>
        /// <param name="fieldName">The name of the property or field on the object</param>
        /// <returns>A string of the property or field's value</returns>
        public static string GetFieldStringValue(Object item, string fieldName)
		{
			Object value = null;
			value = GetFieldValue(item, fieldName);

			if (value != null)
				return value.ToString();
			else
				return null;
		}

        /// <summary>
        /// This will return the value of first property or field that matches the fieldName in the object.
        /// </summary>
        /// <param name="item">the object to search on</param>
        /// <param name="fieldName">the name of the field or property</param> 
        /// <returns>The Object value of the field or property</returns>
        public static Object GetFieldValue(Object item, string fieldName)
		{
			// check if it describes its own properties
			if (item is System.ComponentModel.ICustomTypeDescriptor)
			{
				// Objects that describe their own properties are read through their descriptors.
				// The collection's indexer returns null for an unknown name, so a bad name fails
				// with NullReferenceException here.
				System.ComponentModel.PropertyDescriptorCollection props = ((System.ComponentModel.ICustomTypeDescriptor)item).GetProperties();
				return props[fieldName].GetValue(item);
			}
			else
			{
				Type usertype = item.GetType();
				// Reads either a field or a property of that name through reflection. An unknown
				// name makes InvokeMember throw MissingMemberException, and a null item throws
				// before that.
				return usertype.InvokeMember(fieldName, System.Reflection.BindingFlags.GetField | System.Reflection.BindingFlags.GetProperty, null, item, new Object[0]);
			}
		}

        /// <summary>
        /// Sets the object's field or property to the given objectValue
        /// This will raise an exception if the field or property does not exist on the object
        /// </summary>
		public static void SetFieldValue(Object item, string fieldName, Object objectValue)
		{
			// check if it's an ObjectPropertyDecorator
			if (item is ObjectPropertyDecorator)
			{
				// Only ObjectPropertyDecorator is written through descriptors. Other
				// ICustomTypeDescriptor objects are written by reflection, unlike in
				// GetFieldValue.
				System.ComponentModel.PropertyDescriptorCollection props = ((System.ComponentModel.ICustomTypeDescriptor)item).GetProperties();
				props[fieldName].SetValue(item, objectValue);
			}
			else
			{
				Type usertype = item.GetType();
				usertype.InvokeMember(fieldName, System.Reflection.BindingFlags.SetField | System.Reflection.BindingFlags.SetProperty, null, item, new Object[1] { objectValue });
			}
		}

		/// <summary>
		/// Stops cell editing, a consequence of this is a ListChanged event from the CurrencyManager bound to the DataGrid
		/// </summary>
		public static void StopCellEditing(DataGrid dataGrid)
		{
			if (dataGrid.DataSource != null)
			{
				CurrencyManager currencyManager = (CurrencyManager) dataGrid.BindingContext[dataGrid.DataSource, dataGrid.DataMember];
				// Pushes any pending cell edit into the bound object. Nothing happens when the
				// grid has no DataSource.
				currencyManager.EndCurrentEdit();
			}
		}

		/// <summary>
		/// Gets the appropriate mapping name for the datagrid from a given object
		/// This would just be the class name of the object
		/// </summary>
		/// <param name="obj">Object to get the mapping name from</param>
		/// <returns>The mapping name to use for a DataGridTableStyle</returns>
		public static string GetMappingNameForType(object obj)
		{
			if (obj == null)
				throw new Exception("Mapping Name cannot be determined for null object references.");
			// This is the short type name without its namespace, so two types with the same name
			// in different namespaces map to the same table style.
			return obj.GetType().Name;
		}

	}
}
