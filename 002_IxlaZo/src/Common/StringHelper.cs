using System;

namespace IxlaZo.Common
{
	public class StringHelper
	{
		public StringHelper()
		{
		}
	
		/// <summary>
		/// This should act EXACTLY the same as Split but it translates empty strings into null values for easy processing.
		/// </summary>
		public static string[] Split(string inString, char[] delimiters)
		{
			// Null input gives null, not an empty array.
			if(inString == null)
			{
				return null;
			}
			
			string[] outStrings = inString.Split(delimiters);
			for(int i=0; i<outStrings.Length; i++)
			{
				// Empty fields become null, e.g. "a,,b" gives {"a", null, "b"}.
				if(outStrings[i] == "")
				{
					outStrings[i] = null;
				}
			}
			return outStrings;
		}	
	}
}
