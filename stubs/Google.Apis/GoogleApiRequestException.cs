// Stand-in for Google.GoogleApiRequestException: the error a calendar request raises; the inner
// WebException carries the HTTP status text ("(404) Not Found", "(401) Unauthorized").
using System;
using System.Net;

namespace Google
{
    public class GoogleApiRequestException : Exception
    {
        public GoogleApiRequestException(string message, string httpStatus)
            : base(message + " " + httpStatus, new WebException("The remote server returned an error: " + httpStatus + "."))
        {
        }
    }
}
