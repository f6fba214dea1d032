/*
 * Lets a grid treat a list item as if it had one more property. GetProperties returns a descriptor
 * for the selection flag first, then one forwarding descriptor for each property of the wrapped
 * item. The grid hands the decorator to these descriptors as the component: forwarding descriptors
 * read and write the wrapped item, and the selection descriptor reads and writes the decorator's
 * own flag. The selection state therefore lives only in the decorator and is lost when the
 * decorator is dropped.
 */
using System;
using System.Collections;
using System.ComponentModel;

namespace IxlaZo.Grid
{
	/// <summary>
	/// Wraps a list item for a grid in selection mode: it shows the item's properties, read and
	/// written on the item itself, plus the boolean "RazorUnboundSelectedProperty" that the
	/// selection check box column binds to and IsSelected reads.
	/// </summary>
	public class ObjectPropertyDecorator : ICustomTypeDescriptor
	{
		/// <summary>
		/// Columns and descriptor lookups match this exact text, so renaming it breaks the binding
		/// of the selection column.
		/// </summary>
		public const string SELECTED_PROPERTY_NAME = "RazorUnboundSelectedProperty";

		private object originalObject;
		/// <summary>
		/// This has no public setter and changes only through SelectedPropertyDescriptor.SetValue,
		/// so it stays false until the grid writes the column.
		/// </summary>
		private bool isSelected = false;

		public ObjectPropertyDecorator(object originalObject)
		{
			this.originalObject = originalObject;
		}

		public object OriginalObject
		{
			get { return originalObject; }
		}

		public bool IsSelected
		{
			get { return isSelected; }
		}

		#region Property descriptors
		/// <summary>
		/// Forwards to the same property of the wrapped item.
		/// </summary>
		private class ForwardingPropertyDescriptor : PropertyDescriptor
		{
			private PropertyDescriptor inner;

			/// <summary>
			/// base(inner) copies the inner descriptor's name and attributes, so the column keeps
			/// the item's property name.
			/// </summary>
			public ForwardingPropertyDescriptor(PropertyDescriptor inner)
				: base(inner)
			{
				this.inner = inner;
			}

			/// <summary>
			/// The component passed in is the decorator, not the item, so GetValue and SetValue
			/// cast to the decorator before reaching originalObject.
			/// </summary>
			public override Type ComponentType { get { return typeof(ObjectPropertyDecorator); } }
			public override bool IsReadOnly { get { return inner.IsReadOnly; } }
			public override Type PropertyType { get { return inner.PropertyType; } }
			public override bool CanResetValue(object component) { return false; }
			public override void ResetValue(object component) { }
			public override bool ShouldSerializeValue(object component) { return false; }

			public override object GetValue(object component)
			{
				return inner.GetValue(((ObjectPropertyDecorator)component).originalObject);
			}

			public override void SetValue(object component, object value)
			{
				inner.SetValue(((ObjectPropertyDecorator)component).originalObject, value);
				// This notifies listeners registered through AddValueChanged for this descriptor,
				// since the grid sees the decorator and not the item.
				OnValueChanged(component, EventArgs.Empty);
			}
		}

		/// <summary>
		/// The selection flag of the decorator itself.
		/// </summary>
		private class SelectedPropertyDescriptor : PropertyDescriptor
		{
			public SelectedPropertyDescriptor()
				: base(SELECTED_PROPERTY_NAME, null)
			{
			}

			public override Type ComponentType { get { return typeof(ObjectPropertyDecorator); } }
			public override bool IsReadOnly { get { return false; } }
			public override Type PropertyType { get { return typeof(bool); } }
			public override bool CanResetValue(object component) { return false; }
			public override void ResetValue(object component) { }
			public override bool ShouldSerializeValue(object component) { return false; }

			public override object GetValue(object component)
			{
				return ((ObjectPropertyDecorator)component).isSelected;
			}

			public override void SetValue(object component, object value)
			{
				((ObjectPropertyDecorator)component).isSelected = (value != null && (bool)value);
				OnValueChanged(component, EventArgs.Empty);
			}
		}
		#endregion

		#region ICustomTypeDescriptor Members
		public PropertyDescriptorCollection GetProperties(Attribute[] attributes)
		{
			ArrayList properties = new ArrayList();
			// The flag is added first, so it is always at index 0 ahead of the item's own
			// properties.
			properties.Add(new SelectedPropertyDescriptor());
			// A null wrapped item yields a collection holding only the selection property.
			if (originalObject != null)
			{
				// Null attributes means no filter; otherwise only the item's properties that match
				// the attributes are forwarded.
				PropertyDescriptorCollection inner = (attributes == null)
					? TypeDescriptor.GetProperties(originalObject)
					: TypeDescriptor.GetProperties(originalObject, attributes);
				foreach (PropertyDescriptor property in inner)
					properties.Add(new ForwardingPropertyDescriptor(property));
			}
			return new PropertyDescriptorCollection((PropertyDescriptor[])properties.ToArray(typeof(PropertyDescriptor)));
		}

		public PropertyDescriptorCollection GetProperties()
		{
			return GetProperties(null);
		}

		public AttributeCollection GetAttributes()
		{
			// Attributes, class name, component name and converter come from the wrapped item, so
			// designers and grids see the item's type. Events, editor and defaults are left empty.
			return TypeDescriptor.GetAttributes(originalObject);
		}

		public string GetClassName()
		{
			return TypeDescriptor.GetClassName(originalObject);
		}

		public string GetComponentName()
		{
			return TypeDescriptor.GetComponentName(originalObject);
		}

		public TypeConverter GetConverter()
		{
			return TypeDescriptor.GetConverter(originalObject);
		}

		public EventDescriptor GetDefaultEvent()
		{
			return null;
		}

		public PropertyDescriptor GetDefaultProperty()
		{
			return null;
		}

		public object GetEditor(Type editorBaseType)
		{
			return null;
		}

		public EventDescriptorCollection GetEvents(Attribute[] attributes)
		{
			return EventDescriptorCollection.Empty;
		}

		public EventDescriptorCollection GetEvents()
		{
			return EventDescriptorCollection.Empty;
		}

		public object GetPropertyOwner(PropertyDescriptor pd)
		{
			// Returning the decorator keeps descriptors receiving the decorator, which is what
			// their casts require.
			return this;
		}
		#endregion
	}
}
