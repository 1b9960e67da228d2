// Stand-in for the Google APIs OAuth2 sign-in (Google.Apis.Authentication*, the native-application
// client and the samples' AuthorizationMgr): a plain sign-in on this machine; the refresh token the
// settings hold is taken as it is, and asking for a new authorization issues a new token at once.
using System;
using DotNetOpenAuth.OAuth2;

namespace Google.Apis.Authentication
{
    public interface IAuthenticator
    {
        /// <summary>Makes sure a request may go out; throws when the sign-in fails.</summary>
        void Authorize();
    }
}

namespace Google.Apis.Authentication.OAuth2
{
    using Google.Apis.Authentication;

    public static class GoogleAuthenticationServer
    {
        public static AuthorizationServerDescription Description
        {
            get { return new AuthorizationServerDescription(); }
        }
    }

    public class OAuth2Authenticator<TClient> : IAuthenticator where TClient : ClientBase
    {
        private readonly TClient client;
        private readonly Func<TClient, IAuthorizationState> authProvider;

        public OAuth2Authenticator(TClient tokenProvider, Func<TClient, IAuthorizationState> authProvider)
        {
            client = tokenProvider;
            this.authProvider = authProvider;
        }

        private IAuthorizationState State { get; set; }

        public void LoadAccessToken()
        {
            State = authProvider(client);
        }

        public void Authorize()
        {
            if (State == null)
                LoadAccessToken();
            if (State == null || string.IsNullOrEmpty(State.AccessToken))
                throw new GoogleApiRequestException("Not signed in.", "(401) Unauthorized");
            if (State.AccessTokenExpirationUtc.HasValue && State.AccessTokenExpirationUtc.Value < DateTime.UtcNow)
                client.RefreshToken(State);
        }
    }
}

namespace Google.Apis.Authentication.OAuth2.DotNetOpenAuth
{
    public class NativeApplicationClient : ClientBase
    {
        public NativeApplicationClient(AuthorizationServerDescription authorizationServer)
            : base(authorizationServer)
        {
        }

        /// <summary>Grants the scopes at once: a new refresh token with its access token.</summary>
        internal IAuthorizationState Grant(string[] scopes)
        {
            CheckClient();
            var state = new AuthorizationState(scopes) { RefreshToken = Guid.NewGuid().ToString("N") };
            RefreshToken(state);
            return state;
        }
    }
}

namespace Google.Apis.Samples.Helper
{
    using Google.Apis.Authentication.OAuth2.DotNetOpenAuth;

    public static class AuthorizationMgr
    {
        public static IAuthorizationState RequestNativeAuthorization(NativeApplicationClient client, params string[] scopes)
        {
            return client.Grant(scopes);
        }
    }
}
