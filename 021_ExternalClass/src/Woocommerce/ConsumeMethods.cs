using RestSharp;
using RestSharp.Authenticators;

namespace ExternalClass.Woocommerce
{
    /// <summary>
    /// Calls one resource of the shop's REST API (dominio + "/wp-json/wc/v3/") with the consumer key
    /// and secret, and returns the body of the reply.
    /// </summary>
    public class ConsumeMethods
    {
        private readonly RestClient client;
        private readonly string resource;

        public ConsumeMethods(string resource, string consumerKey, string consumerSecret, string dominio)
        {
            client = new RestClient(dominio.TrimEnd('/') + "/wp-json/wc/v3/");
            client.Authenticator = new HttpBasicAuthenticator(consumerKey, consumerSecret);
            this.resource = resource;
        }

        /// <summary>
        /// The query is appended to the resource, each parameter starting with "&amp;".
        /// </summary>
        public string Get(string query) => Send(Method.GET, query, null);

        public string Post(string json) => Send(Method.POST, "", json);

        public string Put(string json) => Send(Method.PUT, "", json);

        public string Delete(string json) => Send(Method.DELETE, "", json);

        private string Send(Method method, string query, string json)
        {
            var request = new RestRequest(resource + "?" + query.TrimStart('&'), method);
            if (json != null)
                request.AddParameter("application/json", json, ParameterType.RequestBody);
            return client.Execute(request).Content;
        }
    }
}
