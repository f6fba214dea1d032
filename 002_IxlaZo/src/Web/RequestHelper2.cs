/*
 * Reads a request parameter from HttpRequest.Params as a nullable int, returning null when the
 * parameter is missing or empty; non-numeric text makes Int32.Parse throw.
 */
namespace IxlaZo.Web
{
	using System;
	using System.Web;

	public class RequestHelper2 : RequestHelper
	{
		#region POST and GET Parameters with support for nulls
		public static int? GetNullableOfInt32Parameter(HttpRequest request, string paramName)
		{
			string requestParam = request.Params.Get(paramName);

            if (requestParam != null && requestParam.Length > 0)
				return Int32.Parse(requestParam);

			return null;
		}
		

        #endregion
	}
}
