// Stand-in for DotNetOpenAuth.OAuth2 (authorization state and the OAuth 2 client base): a plain sign-in
// that authorizes any non-empty refresh token for a client that names itself; no server is asked.
using System;
using System.Collections.Generic;
using DotNetOpenAuth.Messaging;

namespace DotNetOpenAuth.OAuth2
{
    public interface IAuthorizationState
    {
        string RefreshToken { get; set; }
        string AccessToken { get; set; }
        DateTime? AccessTokenExpirationUtc { get; set; }
    }

    public class AuthorizationState : IAuthorizationState
    {
        /// <summary>The stand-in grants every scope asked for, so the list is not kept.</summary>
        public AuthorizationState(IEnumerable<string> scopes)
        {
        }

        public string RefreshToken { get; set; }
        public string AccessToken { get; set; }
        public DateTime? AccessTokenExpirationUtc { get; set; }
    }

    /// <summary>Where the authorization server lives; the stand-in signs in locally.</summary>
    public class AuthorizationServerDescription
    {
    }

    public class ClientBase
    {
        protected ClientBase(AuthorizationServerDescription authorizationServer)
        {
        }

        public string ClientIdentifier { get; set; }
        public string ClientSecret { get; set; }

        /// <summary>Issues a fresh access token for the refresh token the state holds.</summary>
        public bool RefreshToken(IAuthorizationState authorization)
        {
            if (authorization == null) throw new ArgumentNullException("authorization");
            CheckClient();
            if (string.IsNullOrEmpty(authorization.RefreshToken))
                throw new ProtocolException("No refresh token: the remote server returned an error: (400) Bad Request.");
            authorization.AccessToken = Guid.NewGuid().ToString("N");
            authorization.AccessTokenExpirationUtc = DateTime.UtcNow.AddHours(1);
            return true;
        }

        protected void CheckClient()
        {
            if (string.IsNullOrEmpty(ClientIdentifier))
                throw new ProtocolException("No client identifier: the remote server returned an error: (401) Unauthorized.");
        }
    }
}
