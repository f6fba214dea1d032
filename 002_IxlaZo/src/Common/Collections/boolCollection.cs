using System;

namespace IxlaZo.Common.Collections
{
	/// <summary>
	/// A collection that stores <see cref='System.Boolean'/> objects.
	/// </summary>
	/// <seealso cref='BooleanCollection'/>
	public class boolCollection : BooleanCollection
	{

		/// <summary>
		/// Initializes a new instance of <see cref='boolCollection'/>.
		/// </summary>
		public boolCollection()
		{
		}


	}
}
