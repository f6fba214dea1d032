/*
 * Static helpers that edit query strings as plain text and read named values from an HttpRequest,
 * whose Params collection combines query string, form, cookie and server variables.
 */
using System;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using System.Web;
using IxlaZo.Common;

namespace IxlaZo.Web
{
    public class RequestHelper
    {
        public RequestHelper()
        {
        }

        public static string RemoveQueryStringParameter(string queryString, string parameterName)
        {
            // A later parameter is looked for as "&name=", and if that is not found, the first one
            // as "?name="; only the first match is removed. For "?a=1&b=2&c=3" and b, the start is
            // 4 and the next & is at 8, giving "?a=1" + "&" + "c=3".
            int paramStartIndex = queryString.IndexOf("&" + parameterName + "=");
            bool isFirstParam = false;
            if (paramStartIndex == -1)
            {
                paramStartIndex = queryString.IndexOf("?" + parameterName + "=");
                isFirstParam = true;
            }
            if (paramStartIndex != -1)
            {
                int paramEndIndex = queryString.IndexOf("&", paramStartIndex + 1);
                if (paramEndIndex == -1)
                {
                    // With no & after the match, the parameter is the last one, so everything from
                    // its marker on is cut; removing a from "?a=1" leaves an empty string.
                    queryString = queryString.Substring(0, paramStartIndex);
                }
                else
                {
                    queryString = queryString.Substring(0, paramStartIndex) +
                                    ((isFirstParam) ? "?" : "&") +
                                    queryString.Substring(paramEndIndex + 1);
                }
            }
            return queryString;
        }

        public static string AddQueryStringParameter(string queryString, string paramName, string paramValue)
        {
            if (queryString != null)
            {
                return
                    queryString +
                    ((queryString.IndexOf("?") != -1) ? "&" : "?") +
                    paramName + "=" + paramValue;
            }
            else
            {
                return "?" + paramName + "=" + paramValue;
            }
        }

        public static int getIntegerParameter(HttpRequest request, string paramName)
        {
            string strReturn = request.Params.Get(paramName);
            // A missing or empty value throws a plain Exception, and text that is not an int makes
            // int.Parse throw instead.
            if (strReturn != null && strReturn.Length > 0)
            {
                return int.Parse(strReturn);
            }
            else
            {
                throw new System.Exception("Null value not allowed for Integer types.");
            }
        }

        public static string getStringParameter(HttpRequest request, string paramName)
        {
            string strReturn = request.Params.Get(paramName);
            if (strReturn != null && strReturn.Length > 0)
            {
                return strReturn;
            }
            else
            {
                return null;
            }
        }

        public static NullableInt32 GetNullableInt32Parameter(HttpRequest request, string paramName)
        {
            string strReturn = request.Params.Get(paramName);
            if (strReturn != null && strReturn.Length > 0)
            {
                return new NullableInt32(int.Parse(strReturn));
            }
            else
            {
                return null;
            }
        }
    }
}
