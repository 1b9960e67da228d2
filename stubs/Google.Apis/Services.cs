// Stand-in for Google.Apis.Services and Google.Apis.Requests: a client service holds the sign-in,
// and each request checks it before Fetch does the work.
using Google.Apis.Authentication;

namespace Google.Apis.Services
{
    public abstract class BaseClientService
    {
        public class Initializer
        {
            public IAuthenticator Authenticator { get; set; }
        }

        protected BaseClientService(Initializer initializer)
        {
            Authenticator = initializer.Authenticator;
        }

        public IAuthenticator Authenticator { get; private set; }
    }
}

namespace Google.Apis.Requests
{
    using Google.Apis.Services;

    public abstract class ClientServiceRequest<TResponse>
    {
        private readonly BaseClientService service;

        protected ClientServiceRequest(BaseClientService service)
        {
            this.service = service;
        }

        public TResponse Fetch()
        {
            if (service.Authenticator == null)
                throw new GoogleApiRequestException("No authenticator.", "(401) Unauthorized");
            service.Authenticator.Authorize();
            return Execute();
        }

        protected abstract TResponse Execute();
    }
}
