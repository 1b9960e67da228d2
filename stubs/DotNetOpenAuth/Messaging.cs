// Stand-in for DotNetOpenAuth.Messaging.ProtocolException: the error a failed sign-in raises.
using System;

namespace DotNetOpenAuth.Messaging
{
    public class ProtocolException : Exception
    {
        public ProtocolException(string message) : base(message)
        {
        }
    }
}
