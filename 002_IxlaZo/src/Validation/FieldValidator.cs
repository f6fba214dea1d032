/*
 * Collects validation failures as formatted messages. ValidateRequired and ValidateValueLength
 * append to a shared StringCollection, IsValid is true only while that collection is empty, and
 * ValidationErrorMessageText joins its entries with NewLineDelimiter. Messages accumulate across
 * calls until the exposed collection is cleared.
 */
using System;
using System.Text;
using System.Collections.Specialized;
using IxlaZo.Common.Collections;

namespace IxlaZo.Validation
{
	public class FieldValidator
	{
		public FieldValidator()
		{
		}

		public bool IsValueProvided(object val)
		{
			// Whitespace-only input counts as missing: "  " trims to length 0, so this returns
			// false.
			return val != null && val.ToString().Trim().Length != 0;
		}
		
		public bool IsValueLengthValid(string val, int maxLength)
		{
			// A null string passes, leaving absence to ValidateRequired; "abcd" with maxLength 3
			// fails.
			return val == null || (val.Length <= maxLength);
		}

		/// <summary>
		/// With the default template, fieldName "Code" and maxLength 10 produce "The Code field may
		/// not exceed 10 characters."
		/// </summary>
		public void ValidateValueLength(string val, int maxLength, string fieldName)
		{
			if(!IsValueLengthValid(val, maxLength))
				validationErrorMessages.Add(string.Format(invalidLengthMessage, fieldName, maxLength));
		}

		public void ValidateRequired(object val, string fieldName)
		{
			if( !IsValueProvided(val) )
				validationErrorMessages.Add(string.Format(requiredFieldMessage, fieldName));
		}
				
		private string invalidLengthMessage = "The {0} field may not exceed {1} characters.";
		public string InvalidLengthMessage
		{ 
			get
			{
				return invalidLengthMessage; 
			}
			set
			{ 
				if (value==null)
					throw new Exception("InvalidLengthMessage may not be null."); 
				invalidLengthMessage = value; 
			}
		}
				
		private string requiredFieldMessage = "The {0} field is required.";
		public string RequiredFieldMessage
		{ 
			get
			{
				return requiredFieldMessage; 
			}
			set
			{ 
				if (value==null)
					throw new Exception("RequiredFieldMessage may not be null."); 
				requiredFieldMessage = value; 
			}
		}
		
		private StringCollection validationErrorMessages = new StringCollection();
		public StringCollection ValidationErrorMessages
		{ 
			get { return validationErrorMessages; }
		}

		private string newLineDelimiter = "\r\n";
		public string ValidationErrorMessageText
		{ 
			get 
			{ 
				// Returns null rather than an empty string when nothing has failed.
				if(validationErrorMessages.Count == 0 ) return null;
				bool firstMessage = true;
				StringBuilder buffer = new StringBuilder();
				foreach( string message in validationErrorMessages )
				{
					if( !firstMessage ) buffer.Append(newLineDelimiter);
					buffer.Append(message);
					firstMessage = false;
				}
				return buffer.ToString();
			}
		}
		
		public bool IsValid
		{ 
			get { return validationErrorMessages.Count == 0; }
		}
		
		public string NewLineDelimiter
		{ 
			get{ return newLineDelimiter; } 
			set { newLineDelimiter = value; }
		}
	}
}
