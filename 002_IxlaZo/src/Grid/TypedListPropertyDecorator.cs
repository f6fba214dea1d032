/*
 * Presents any IList to WinForms data binding as an ITypedList/IBindingList whose items are each
 * wrapped in an ObjectPropertyDecorator. The wrappers are built once in the constructor and kept
 * in a private ArrayList, in the same order as the source list. Only Add with an unwrapped value
 * and AddNew write through to the source list; Insert, Remove, RemoveAt, Clear, the indexer and
 * sorting change only the wrapper list. Insert, Add, AddNew, Remove, RemoveAt and Clear raise
 * ListChanged on this wrapper. Most capability flags are read from the source when it is an
 * IBindingList and are otherwise false.
 */
namespace IxlaZo.Grid
{
	using System;
	using System.ComponentModel;
	using System.Windows.Forms;
	using System.Reflection;
	using System.Collections;
	using IxlaZo.Common;

	public class TypedListPropertyDecorator : ITypedList, IBindingList, IValidatedList
	{
		/// <summary>
		/// Every element is an ObjectPropertyDecorator; GetItemProperties depends on this when it
		/// casts List[0].
		/// </summary>
		private ArrayList List = new ArrayList();
		private System.Collections.IList inList;
		private string listName;
		private PropertyDescriptor sortedPropertyDescriptor;
		private ListSortDirection sortedDirection;
		/// <summary>
		/// Maps a property name to an IDictionary that ApplySort passes to ClassSorter when sorting
		/// by that property.
		/// </summary>
		private Hashtable propertyLookupValues = new Hashtable();
		public TypedListPropertyDecorator(System.Collections.IList inList, string listName)
		{
			this.inList = inList;
			if (inList != null)
			{
				foreach (object o in inList)
				{
					List.Add(new ObjectPropertyDecorator(o));
				}
				if (inList is IBindingList)
				{
					((IBindingList)inList).ListChanged += new ListChangedEventHandler(TypedListPropertyDecorator_ListChanged);
				}
			}
			this.listName = listName;
		}

		#region ITypedList Members

		/// <summary>
		/// listAccessors is ignored, and the columns come from the first item, so an empty list
		/// reports an empty descriptor collection.
		/// </summary>
		public PropertyDescriptorCollection GetItemProperties(PropertyDescriptor[] listAccessors)
		{
			if ( List != null && List.Count > 0 )
				return ((ObjectPropertyDecorator)List[0]).GetProperties(null);
			else
			{
				PropertyDescriptor[] ar = new PropertyDescriptor[0];
				return new PropertyDescriptorCollection(ar);
			}
		}

		public string GetListName(PropertyDescriptor[] listAccessors)
		{
			return listName;
		}

		#endregion

		#region IList Members

		public bool IsReadOnly
		{
			get
			{
				return List.IsReadOnly;
			}
		}

		public object this[int index]
		{
			get
			{
				return List[index];
			}
			set
			{
				// Raw values are wrapped so that the list holds only decorators.
				if (!(value is ObjectPropertyDecorator))
				{
					value = new ObjectPropertyDecorator(value);
				}
				List[index] = value;
			}
		}

		public void RemoveAt(int index)
		{
			List.RemoveAt(index);
			if (ListChanged != null)
				ListChanged(this, new ListChangedEventArgs(ListChangedType.ItemDeleted, index));
		}

		public void Insert(int index, object value)
		{
			if (!(value is ObjectPropertyDecorator))
			{
				value = new ObjectPropertyDecorator(value);
			}
			List.Insert(index, value);
			if (ListChanged != null)
				ListChanged(this, new ListChangedEventArgs(ListChangedType.ItemAdded, index));
		}

		public void Remove(object value)
		{
			// The index is read before removal because the value can no longer be found once it
			// has been removed.
			int oldIndex = List.IndexOf(value);
			List.Remove(value);
			if (ListChanged != null)
				ListChanged(this, new ListChangedEventArgs(ListChangedType.ItemDeleted, oldIndex));
		}

		public bool Contains(object value)
		{
			return List.Contains(value);
		}

		/// <summary>
		/// A Reset ListChanged event is raised so a bound grid is told the list was emptied.
		/// </summary>
		public void Clear()
		{
			List.Clear();
			if (ListChanged != null)
				ListChanged(this, new ListChangedEventArgs(ListChangedType.Reset, -1));
		}

		public int IndexOf(object value)
		{
			return List.IndexOf(value);
		}

		/// <summary>
		/// An already wrapped value goes only into the wrapper list, while a raw value is also
		/// appended to the source list. Because ArrayList.Add appends, the event index Count - 1
		/// equals retVal.
		/// </summary>
		public int Add(object value)
		{
			if (!(value is ObjectPropertyDecorator))
			{
				inList.Add(value);
				value = new ObjectPropertyDecorator(value);
			}
			int retVal = List.Add(value);
			if (ListChanged != null)
				ListChanged(this, new ListChangedEventArgs(ListChangedType.ItemAdded, List.Count - 1));
			return retVal;
		}

		#endregion

		#region ICollection Members

		public bool IsFixedSize
		{
			get
			{
				return List.IsFixedSize;
			}
		}

		public bool IsSynchronized
		{
			get
			{
				return List.IsSynchronized;
			}
		}

		public int Count
		{
			get
			{
				return List.Count;
			}
		}

		public void CopyTo(Array array, int index)
		{
			List.CopyTo(array, index);
		}

		public object SyncRoot
		{
			get
			{
				return List.SyncRoot;
			}
		}

		#endregion

		#region IEnumerable Members

		public System.Collections.IEnumerator GetEnumerator()
		{
			return List.GetEnumerator();
		}

		#endregion

		#region IBindingList Members

		public void AddIndex(PropertyDescriptor property)
		{
			throw new NotSupportedException();
		}

		public bool AllowNew
		{
			get
			{
				if (inList is IBindingList)
				{
					return ((IBindingList)inList).AllowNew;
				}
				else
				{
					// This fallback applies only when the source is not an IBindingList; it
					// defaults to true and SetAllowNew changes it.
					return allowNew;
				}
			}
		}

		private bool allowNew = true;

		/// <summary>
		/// Sorts only the wrapper list, in place, and raises no ListChanged event. A null property
		/// throws NullReferenceException when its Name is read.
		/// </summary>
		public void ApplySort(PropertyDescriptor property, ListSortDirection direction)
		{
			sortedPropertyDescriptor = property;
			sortedDirection = direction;

			ClassSorter cs;
			if ( this.propertyLookupValues.ContainsKey(this.sortedPropertyDescriptor.Name ) ) 
			{
				cs = new ClassSorter(this.sortedPropertyDescriptor.Name, this.sortedDirection, (IDictionary)this.propertyLookupValues[this.sortedPropertyDescriptor.Name] );
			}
			else 
			{
				cs = new ClassSorter(this.sortedPropertyDescriptor.Name, this.sortedDirection);
			}
			List.Sort(cs);
		}

		public PropertyDescriptor SortProperty
		{
			get
			{
				return sortedPropertyDescriptor;
			}
		}

		public int Find(PropertyDescriptor property, object key)
		{
			throw new NotSupportedException();
		}

		public bool SupportsSorting
		{
			get
			{
				if (inList is IBindingList)
				{
					return ((IBindingList)inList).SupportsSorting;
				}
				else
				{
					return false;
				}
			}
		}

		public bool IsSorted
		{
			get
			{
				// This returns true from ApplySort until RemoveSort; RemoveSort clears the
				// descriptor but leaves the current order unchanged.
				return (sortedPropertyDescriptor != null);
			}
		}

		public bool AllowRemove
		{
			get
			{
				if (inList is IBindingList)
				{
					return ((IBindingList)inList).AllowRemove;
				}
				else
				{
					return false;
				}
			}
		}

		public bool SupportsSearching
		{
			get
			{
				return false;
			}
		}

		public System.ComponentModel.ListSortDirection SortDirection
		{
			get
			{
				return sortedDirection;
			}
		}

		public event System.ComponentModel.ListChangedEventHandler ListChanged;

		public bool SupportsChangeNotification
		{
			get
			{
				if (inList is IBindingList)
				{
					return ((IBindingList)inList).AllowRemove;
				}
				else
				{
					return false;
				}
			}
		}

		public void RemoveSort()
		{
			sortedPropertyDescriptor = null;
		}

		/// <summary>
		/// The source list creates the new item, and the caller receives its wrapper rather than
		/// the raw object. The result is null when the source is not an IBindingList.
		/// </summary>
		public object AddNew()
		{
			if (inList is IBindingList)
			{
				object retVal = ((IBindingList)inList).AddNew();
				ObjectPropertyDecorator pd = new ObjectPropertyDecorator(retVal);
				List.Add(pd);
				if (ListChanged != null)
					ListChanged(this, new ListChangedEventArgs(ListChangedType.ItemAdded, List.Count - 1));
				return pd;
			}
			else
			{
				return null;
			}
		}

		public bool AllowEdit
		{
			get
			{
				if (inList is IBindingList)
				{
					return ((IBindingList)inList).AllowEdit;
				}
				else
				{
					return false;
				}
			}
		}

		public void RemoveIndex(PropertyDescriptor property)
		{
			throw new NotSupportedException();
		}

		#endregion

		private void TypedListPropertyDecorator_ListChanged(object sender, ListChangedEventArgs e)
		{
		}
		#region IValidatedList Members

		/// <summary>
		/// The local flag is updated even when the source is not an IValidatedList; AllowNew reads
		/// it only when the source is not an IBindingList.
		/// </summary>
		public void SetAllowNew(bool val)
		{
			if ( inList is IValidatedList)
				((IValidatedList)inList).SetAllowNew(val);

			allowNew = val;
		}

		#endregion
	}
}
