/*
 * Restricts the component references this ReferenceConverter offers as standard values to
 * GroupBox, TabControl, Panel, TabPage, Form and UserControl instances.
 */
using System;
using System.Windows.Forms;
using System.ComponentModel;

namespace IxlaZo.Validation
{
	/// <summary>
	/// Limits the offered references to container controls.
	/// </summary>
    public class ContainerControlConverter : ReferenceConverter
    {
        public ContainerControlConverter(System.Type type)
            : base(type)
        {
        }

        protected override bool IsValueAllowed(ITypeDescriptorContext context, object value)
        {
            // Subclasses of these types also pass, since is matches derived types.
            return (value is GroupBox) || (value is TabControl) ||
                (value is Panel) || (value is TabPage) ||
                (value is Form) || (value is UserControl);
        }
    }
}
