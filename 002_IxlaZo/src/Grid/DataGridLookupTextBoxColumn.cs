/*
 * Shows a column whose cells store a key (the value member) but display a matching text (the
 * display member) taken from a list bound as DataSource. Two hash tables map display to value and
 * value to display. They are built lazily from the list by reflection and discarded whenever
 * DataSource is replaced. GetColumnValueAtRow turns the stored key into its text.
 * SetColumnValueAtRow turns edited text back into the key, optionally converted to the nullable
 * type named by IRazorNullableType.
 */
using System;
using System.Collections;
using System.Data;
using System.Windows.Forms;
using System.Reflection;

using IxlaZo.Common;

namespace IxlaZo.Grid
{
	public class DataGridLookupTextBoxColumn: DataGridValidatedTextBoxColumn
	{
		protected string m_displayMemberName;
		protected string m_valueMemberName;
		
		public DataGridLookupTextBoxColumn(): base()
		{
		}
		
		protected object m_dataSource;

		protected Hashtable dataSourceHashByDisplayMember
			= null;

		protected Hashtable dataSourceHashByValueMember
			= null;

		protected bool m_allowDuplicateDisplayNames
			= false;
		
		public virtual object DataSource
		{
			get
			{
				return m_dataSource;
			}
			set
			{ 
				m_dataSource = value;
				RefreshHashTables();
			}
		}


		protected string razorNullableType = null; 

		public string IRazorNullableType 
		{ 
			set 
			{ 
				razorNullableType = value; 
			} 
			get 
			{ 
				return razorNullableType; 
			} 
		} 

		public virtual string ValueMemberName
		{ 
			get 
			{
				return m_valueMemberName;
			}
			set
			{
				m_valueMemberName = value;
			}
		}

		public virtual string DisplayMemberName
		{ 
			get 
			{
				return m_displayMemberName;
			}
			set
			{
				m_displayMemberName = value;
			}
		}
		
		private void RefreshHashTables()
		{
			dataSourceHashByDisplayMember = null;
			dataSourceHashByValueMember = null;
		}

		private void InitHashTables()
		{
			dataSourceHashByDisplayMember = new Hashtable();
			dataSourceHashByValueMember = new Hashtable();

			if (m_dataSource == null)
				return;

			// The source must be an ICollection, and each item is read with the member names set
			// at this moment.
			foreach (Object item in ((ICollection)m_dataSource))
			{
				AddItemToHash(item);
			}
		}

		protected void AddItemToHash(Object item)
		{
			Type type = item.GetType();
			// Reads a field or property of that name from the item; a name that matches neither
			// throws.
			Object displayMemberValue = type.InvokeMember(m_displayMemberName,
				BindingFlags.GetField | BindingFlags.GetProperty,
				null,
				item,
				new Object[] {}
				);
			
			Object valueMemberValue = type.InvokeMember(m_valueMemberName,
				BindingFlags.GetField | BindingFlags.GetProperty,
				null,
				item,
				new Object[] {}
				);
			
			// With duplicates allowed, the first item with a given display text wins. Otherwise a
			// repeated display text makes Hashtable.Add throw. Items whose display value is null
			// get no display entry.
			if (m_allowDuplicateDisplayNames && displayMemberValue != null) 
			{ 
				if (!dataSourceHashByDisplayMember.Contains(displayMemberValue))
				{ 
					dataSourceHashByDisplayMember.Add(displayMemberValue, valueMemberValue); 
				}
			} 
			else if (displayMemberValue != null) 
			{ 
				dataSourceHashByDisplayMember.Add(displayMemberValue, valueMemberValue); 
			}
			
			// A value entry is added for every item, so a repeated value throws, and a null value
			// throws ArgumentNullException.
			dataSourceHashByValueMember.Add(valueMemberValue, displayMemberValue);
		}

		public IDictionary GetDataSourceDictionaryByDisplayMember()
		{
			if (dataSourceHashByDisplayMember == null)
			{
				InitHashTables();
			}

			return dataSourceHashByDisplayMember;
		}

		public IDictionary GetDataSourceDictionaryByValueMember()
		{
			if (dataSourceHashByValueMember == null)
			{
				InitHashTables();
			}

			return dataSourceHashByValueMember;
		}

		public object GetDisplayColumnValueAtRow(CurrencyManager source, int rowNum)
		{
			return GetColumnValueAtRow(source, rowNum);
		}
		
		protected override object GetColumnValueAtRow(CurrencyManager source, int rowNum)
		{
			Object val = base.GetColumnValueAtRow(source, rowNum);
			IDictionary dataSource = GetDataSourceDictionaryByValueMember();

			if (val != null) 
			{
				if (val is IxlaZo.Common.IRazorNullable)
				{
					// Nullable wrappers are unwrapped so the lookup uses the raw key the value
					// table holds. Example: a stored 3 mapped to "Red" shows "Red", while a stored
					// 9 with no entry shows an empty string.
					val = dataSource[((IxlaZo.Common.IRazorNullable)val).GetValue()];
				}
				else
				{
					val = dataSource[val];
				}
				
				if (val != null)					
				{ 
					return val;
				} 
				else
				{
					return "";
				}
			} 
			else
			{
				return "";
			}
		}
		
		protected void SetColumnValueAtRowBase(CurrencyManager source, int rowNum, Object val)
		{
			base.SetColumnValueAtRow(source, rowNum, val);
		}
		
		protected override void SetColumnValueAtRow(CurrencyManager source, int rowNum, Object val)
		{
			IDictionary dt = GetDataSourceDictionaryByDisplayMember();

			if (val != null) 
			{
				// Text with no matching item becomes null, so an unknown entry clears the cell.
				val = dt[val];
				if ( razorNullableType != null && val != null)
				{
					// The raw key is converted through its string form into the named nullable
					// type.
					IxlaZo.Common.IRazorNullable nullType = IxlaZo.Common.CommonTypes.GetRazorNullableTypeByName(razorNullableType);
					val = nullType.ParseValue(val.ToString());
				}
			} 
			else
			{
				val = null;
			}

			base.SetColumnValueAtRow(source, rowNum, val);
		}

		public string GetLongestDisplayValue()
		{
			// The search starts from one space, so an empty list returns " ". Only strictly longer
			// texts replace the current one, so the first longest text met in hash-table order is
			// kept.
			string longestValue = " ";
			foreach(object nextItem in this.GetDataSourceDictionaryByValueMember().Values)
			{
				if (nextItem != null && longestValue.Length < nextItem.ToString().Length)
					longestValue = nextItem.ToString();
			}
			return longestValue;
		}

		public bool AllowDuplicateDisplayNames
		{
			get
			{
				return m_allowDuplicateDisplayNames;
			}
			set
			{
				m_allowDuplicateDisplayNames = value;
			}
		}
	}
}
