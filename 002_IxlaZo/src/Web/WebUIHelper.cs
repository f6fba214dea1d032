using System;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using System.Text;
using System.Collections;
using System.ComponentModel;
using IxlaZo.Common;

namespace IxlaZo.Web
{
	/// <summary>
	/// All useful members are static, so the public constructor creates an instance with no state.
	/// </summary>
	public class WebUIHelper
	{
		public WebUIHelper()
		{

		}

		/// <summary>Retrieves a textbox string if its length is > 0. Else returns null.</summary>
		/// <returns>string</returns>
		public static string GetString(TextBox textBox)
		{
			return GetString(textBox.Text);
		}

		/// <summary>Retrieves the given string if it is not null and its length is > 0. Else returns null.</summary>
		/// <returns>string</returns>
		public static string GetString(string str)
		{
			return GetWebText(str);
		}

		public static int GetInteger(TextBox textBox)
		{
			return GetInteger(textBox.Text);
		}

		/// <summary>
		/// Same as GetInteger(string), under a lower-case name.
		/// </summary>
		public static int Getint(string str)
		{
			return GetInteger(str);
		}

		/// <summary>Retrieves an int32 from the passed string representation of an Integer or throws an exception.</summary>
		/// <returns>Integer</returns>
		public static int GetInteger(string str)
		{
			string strReturn = GetWebText(str);
			if (strReturn != null)
			{
				return int.Parse(strReturn);
			}
			else
			{
				throw new System.Exception("Null value not allowed for Integer types.");
			}
		}
		
		/// <summary>
		/// Decimal.Parse uses the current culture, so "1,5" can read as 1.5 on one server and 15 on
		/// another.
		/// </summary>
		public static decimal GetDecimal(string str)
		{
			string strReturn = GetWebText(str);
			if (strReturn != null)
			{
				return Decimal.Parse(strReturn);
			}
			else
			{
				throw new System.Exception("Null value not allowed for Decimal types.");
			}
		}

		public static long GetInt64(string str)
		{
			string strReturn = GetWebText(str);
			if (strReturn != null)
			{
				return System.Int64.Parse(strReturn);
			}
			else
			{
				throw new System.Exception("Null value not allowed for Int64 types.");
			}
		}

		/// <summary>Returns a NullableInt64 object.</summary>
		public static NullableInt64 GetNullableInt64(string str)
		{
			string strReturn = GetWebText(str);
			if (strReturn != null)
			{
				return new NullableInt64(System.Int64.Parse(strReturn));
			}
			else
			{
				return null;
			}
		}

		/// <summary>Calls the GetDateTime method.</summary>
		public static System.DateTime GetDate(string str)
		{
			return GetDateTime(str);
		}

		/// <summary>Returns a DateTime object or throws an Exception if the passed in string is null or empty.</summary>
		public static DateTime GetDateTime(string str)
		{
			string strReturn = GetWebText(str);
			if (strReturn != null)
			{
				return DateTime.Parse(strReturn);
			}
			else
			{
				throw new System.Exception("Null value not allowed for DateTime types.");
			}
		}

		/// <summary>Returns a NullableDate object.</summary>
		public static NullableDate GetNullableDate(TextBox textBox)
		{
			return GetNullableDate(textBox.Text);
		}

		/// <summary>Returns a NullableDate object.</summary>
		public static NullableDate GetNullableDate(string str)
		{
			string strReturn = GetWebText(str);
			if (strReturn != null)
			{
				return new NullableDate(DateTime.Parse(strReturn));
			}
			else
			{
				return null;
			}
		}

		/// <summary>Returns a NullableDateTime object.</summary>
		public static NullableDateTime GetNullableDateTime(string str)
		{
			string strReturn = GetWebText(str);
			if (strReturn != null)
			{
				return new NullableDateTime(DateTime.Parse(strReturn));
			}
			else
			{
				return null;
			}
		}

		/// <summary>Returns a NullableInt object.</summary>
         public static NullableInt GetNullableInt(string str)
         {
             string strReturn = GetWebText(str);
             if (strReturn != null)
             {
                 return new NullableInt(int.Parse(strReturn));
             }
             else
             {
                 return null;
             }
         }

        /// <summary>Returns a NullableInteger object.</summary>
		public static NullableInteger GetNullableInteger(string str)
		{
			string strReturn = GetWebText(str);
			if (strReturn != null)
			{
				return new NullableInteger(int.Parse(strReturn));
			}
			else
			{
				return null;
			}
		}

		/// <summary>Returns a NullableDecimal object.</summary>
		public static NullableDecimal GetNullableDecimal(string str)
		{
			string strReturn = GetWebText(str);
			if (strReturn != null)
			{
				return new NullableDecimal(Decimal.Parse(strReturn));
			}
			else
			{
				return null;
			}
		}

	   /// <summary>
	   /// Identical to Getbool.
	   /// </summary>
	   public static bool GetBoolean(CheckBox checkBox)
		{
			return checkBox.Checked;
		}

		public static bool Getbool(CheckBox checkBox)
		{
			return checkBox.Checked;
		}


		/// <summary>
		/// Never returns null. An unchecked box gives a wrapper holding false.
		/// </summary>
		public static NullableBoolean GetNullableBoolean(CheckBox checkBox)
		{
			return new NullableBoolean(checkBox.Checked);
		}

		/// <summary>
		/// Null and "" both become null. Whitespace such as " " passes through unchanged, so the
		/// parsing callers then throw FormatException for it rather than treating it as empty.
		/// </summary>
		protected static string GetWebText(string str)
		{
			if(str == null || str.Length <= 0)
			{
				return null;
			}
			else
			{
				return str; 
			}
		}

		public static double GetDouble(string str)
		{
			String strReturn;
			strReturn = GetWebText(str);
			if(strReturn != null)
			{
				return double.Parse(strReturn);
			}
			else
			{
				throw new System.Exception("Null value not allowed for double types.");
			}
		}
		
		public static float GetSingle(string str)
		{
			string strReturn = GetWebText(str);
			if(strReturn != null)
			{
				return System.Single.Parse(strReturn);	
			}
			else
			{
				throw new System.Exception("Null value not allowed for Single types.");
			}
		}

        /// <summary>Returns a NullableSingle object.</summary>
		public static NullableSingle GetNullableSingle(string str)
		{
			string strReturn = GetWebText(str);
			if (strReturn != null)
			{
				return new NullableSingle(System.Single.Parse(strReturn));
			}
			else
			{
				return null;
			}
		}

		public static Int16 GetInt16(string str)
		{
			string strReturn = GetWebText(str);
			if (strReturn != null)
			{
				return System.Int16.Parse(strReturn);
			}
			else
			{
				throw new System.Exception("Null value not allowed for Int16 types.");
			}
		}

		/// <summary>Returns a NullableInt16 object.</summary>
		public static NullableInt16 GetNullableInt16(string str)
		{
			string strReturn = GetWebText(str);
			if (strReturn != null)
			{
				return new NullableInt16(System.Int16.Parse(strReturn));
			}
			else
			{
				return null;
			}
		}

		/// <summary>Returns an Int32 object or throws an Exception if the passed </summary>
		/// in string is null once passed through the GetWebText method.
		public static Int32 GetInt32(string str)
		{
			string strReturn = GetWebText(str);
			if (strReturn != null)
			{
				return Int32.Parse(strReturn);
			}
			else
			{
				throw new System.Exception("Null value not allowed for Int32 types.");
			}
		}

		/// <summary>Returns a NullableInt32 object.</summary>
		public static NullableInt32 GetNullableInt32(string str)
		{
			string strReturn = GetWebText(str);
			if (strReturn != null)
			{
				return new NullableInt32(Int32.Parse(strReturn));
			}
			else
			{
				return null;
			}
		}

		/// <summary>Returns a NullableDouble object.</summary>
		public static NullableDouble GetNullableDouble(string str)
		{
			string strReturn = GetWebText(str);
			if (strReturn != null)
			{
				return new NullableDouble(double.Parse(strReturn));
			}
			else
			{
				return null;
			}
		}

		/// <summary>Returns the given string if it is not null and its length is > 0. Else returns null.</summary>
		public static object GetObject(string str)
		{
			string strReturn = GetWebText(str);
			if (strReturn != null)
			{
				return strReturn;
			}
			else
			{
				return null;
			}
		}

		public static byte GetByte(string str)
		{
			string strReturn = GetWebText(str);
			if (strReturn != null)
			{
				return Byte.Parse(strReturn);
			}
			else
			{
				throw new System.Exception("Null value not allowed for Byte types.");
			}
		}

		/// <summary>Returns a NullableByte object.</summary>
		public static NullableByte GetNullableByte(string str)
		{
			string strReturn = GetWebText(str);
			if (strReturn != null)
			{
				return new NullableByte(Byte.Parse(strReturn));
			}
			else
			{
				return null;
			}
		}

		/// <summary>Returns an array of bytes from the string.  If the string is null or its length is 0, null is returned.</summary>
		public static byte[] GetBytes(string str)
		{
			string strReturn = GetWebText(str);
			if (strReturn != null)
			{
				// Encoding.Default is the machine's ANSI code page, so the same text can give
				// different bytes on different servers.
				return System.Text.Encoding.Default.GetBytes(strReturn);
			}
			else
				return null;
		}

		/// <summary>Retuns a byte array from the input file control ContentLength property via the PostedFile.InputStream.Read method, or null if no file was posted.</summary>
		public static byte[] GetByteArray(HtmlInputFile inputFile)
		{
			// Null when the control received no file or the file name is empty.
			if (inputFile.PostedFile == null || GetString(inputFile.PostedFile.FileName) == null)
			{
                return null;
            }
			
			// The buffer size comes from the ContentLength the client reported.
			int fileSize = inputFile.PostedFile.ContentLength;
			byte[] bytes = new byte[fileSize];
			int totalRead = 0;
			int bytesRead;
			while (totalRead < fileSize && (bytesRead = inputFile.PostedFile.InputStream.Read(bytes, totalRead, fileSize - totalRead)) > 0)
			{
				totalRead += bytesRead;
			}
						
			return bytes;
		}

		/// <summary>Returns a GUID object from the passed string if its length is > 0. Else an Exception is thrown.</summary>
		public static System.Guid GetGuid(string str)
		{
			string strReturn = GetWebText(str);
			if (strReturn != null)
			{	
				// Throws FormatException when the text is not in a format the Guid constructor
				// accepts.
				return new System.Guid(strReturn);
			}
			else
			{
                throw new System.Exception("Null value not allowed for Guid types.");
			}
		}

        /// <summary>Returns a NullableGuid object.</summary>
		public static NullableGuid GetNullableGuid(string str)
		{
			string strReturn = GetWebText(str);
			if (strReturn != null)
			{
				return new NullableGuid(new System.Guid(strReturn));
			}
			else
			{
				return null;
			}
		}

        /// <summary>
        /// The last direction arrives as the enum name and is matched exactly and case-sensitively.
        /// Without toggling, the last direction is kept, and anything but "Descending" gives
        /// Ascending. With toggling, a repeated property flips the direction: "Name" then "Name"
        /// after "Ascending" gives Descending. A new property always starts Ascending.
        /// </summary>
        public static System.ComponentModel.ListSortDirection GetSortDirection(string lastSortDirection, string lastSortProperty, string newSortProperty, bool toggleSort)
        {
            //First check to see if the sort should be toggled.
            if (!toggleSort)
            {
                //We will keep the last sort direction
                if (lastSortDirection == System.ComponentModel.ListSortDirection.Descending.ToString())
                {
                    //Return descending
                    return System.ComponentModel.ListSortDirection.Descending;
                }
                else
                {
                    //Return ascending
                    return System.ComponentModel.ListSortDirection.Ascending;
                }
            }
            else
            {
                //Is the sort property the same as last time?
                if (lastSortProperty == newSortProperty)
                {
                    //We will get the opposite sort direction
                    if (lastSortDirection == System.ComponentModel.ListSortDirection.Ascending.ToString())
                    {
                        //Return descending
                        return System.ComponentModel.ListSortDirection.Descending;
                    }
                    else
                    {
                        //Return ascending
                        return System.ComponentModel.ListSortDirection.Ascending;
                    }
                }
                else
                {
                    //Start with ascending
                    return System.ComponentModel.ListSortDirection.Ascending;
                }
            }
        }

        #region GetHtmlTableRow Methods

        /// <summary>Constructs a pre-generated HtmlTableRow object.</summary>
        public static HtmlTableRow GetHtmlTableRow(Object cellValue1, Object cellValue2)
        {
            // Builds a two-cell row. A null argument still produces an empty cell.
            ArrayList arrValues = new ArrayList();
            arrValues.Add(cellValue1);
            arrValues.Add(cellValue2);
            return GetHtmlTableRow(arrValues);
        }

        /// <summary>Constructs a pre-generated HtmlTableRow object.</summary>
        public static HtmlTableRow GetHtmlTableRow(ICollection cellValues)
        {
            return GetHtmlTableRow(cellValues, null, false);
        }

        /// <summary>Constructs a pre-generated HtmlTableRow object.</summary>
        public static HtmlTableRow GetHtmlTableRow(ICollection cellValues, bool useHtmlText)
        {
            return GetHtmlTableRow(cellValues, null, useHtmlText);
        }

        /// <summary>Constructs a pre-generated HtmlTableRow object.</summary>
        public static HtmlTableRow GetHtmlTableRow(ICollection cellValues, ICollection cellCssClasses)
        {
            return GetHtmlTableRow(cellValues, cellCssClasses, false);
        }

        /// <summary>Constructs a pre-generated HtmlTableRow object.</summary>
        public static HtmlTableRow GetHtmlTableRow(ICollection cellValues, ICollection cellCssClasses, bool useHtmlText)
        {
            HtmlTableRow tr = new HtmlTableRow();
            //Get the td cells.
            HtmlTableCell tc;
            int i = cellValues.Count;
            Object o,c;
            // Copied so the values and classes can be read by index, which ICollection does not
            // allow.
            ArrayList array = new ArrayList(cellValues);
            ArrayList arrayClasses = new ArrayList();
            if (cellCssClasses != null)
            {
                arrayClasses = new ArrayList(cellCssClasses);
            }
            for (int j = 0; j < i; j++)
            {
                o = array[j];
                tc = new HtmlTableCell();
                if (o != null)
                {
                    if (useHtmlText)
                    {
                        tc.InnerHtml = o.ToString();
                    }
                    else
                    {
                        tc.InnerText = o.ToString();
                    }
                }
                if (arrayClasses.Count > j)
                {
                    c = arrayClasses[j];
                    if (c != null)
                    {
                        tc.Attributes["class"] = c.ToString();
                    }
                }
                tr.Cells.Add(tc);
            }
            return tr;
        }

        #endregion

    }
}
