// Stand-in for AutoUpdater.NET 1.6.4: the web client and the ways it authenticates.
using System;
using System.Net;
using System.Text;

namespace AutoUpdaterDotNET
{
    /// <summary>A WebClient that keeps the URI of the last response, after any redirect.</summary>
    public class MyWebClient : WebClient
    {
        internal Uri ResponseUri { get; private set; }

        protected override WebResponse GetWebResponse(WebRequest request, IAsyncResult result)
        {
            var response = base.GetWebResponse(request, result);
            ResponseUri = response.ResponseUri;
            return response;
        }
    }

    public interface IAuthentication
    {
        void Apply(ref MyWebClient webClient);
    }

    public class NetworkAuthentication : IAuthentication
    {
        public NetworkAuthentication(string username, string password)
        {
            Username = username;
            Password = password;
        }

        internal string Username { get; }
        internal string Password { get; }

        public void Apply(ref MyWebClient webClient) => webClient.Credentials = new NetworkCredential(Username, Password);
    }

    public class BasicAuthentication : IAuthentication
    {
        public BasicAuthentication(string username, string password)
        {
            Username = username;
            Password = password;
        }

        internal string Username { get; }
        internal string Password { get; }

        public void Apply(ref MyWebClient webClient) => webClient.Headers[HttpRequestHeader.Authorization] = ToString();

        /// <summary>The Authorization header's value.</summary>
        public override string ToString() =>
            "Basic " + Convert.ToBase64String(Encoding.UTF8.GetBytes($"{Username}:{Password}"));
    }

    public class CustomAuthentication : IAuthentication
    {
        public CustomAuthentication(string httpRequestHeaderAuthorizationValue)
        {
            HttpRequestHeaderAuthorizationValue = httpRequestHeaderAuthorizationValue;
        }

        internal string HttpRequestHeaderAuthorizationValue { get; }

        public void Apply(ref MyWebClient webClient) => webClient.Headers[HttpRequestHeader.Authorization] = ToString();

        public override string ToString() => HttpRequestHeaderAuthorizationValue;
    }
}
