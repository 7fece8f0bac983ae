// Stands in for the SmsIrRestful client library: a token from the API key and secret, plain sends
// from a line number, and customer-club sends. Each call is a JSON POST to the SMS server whose
// address the application setting "SmsIrRestful.Url" holds (this machine when it is not set); the
// token travels in the x-sms-ir-secure-token header.
using System;
using System.Configuration;
using System.Net.Http;
using System.Text;
using Newtonsoft.Json;

namespace SmsIrRestful
{
    internal static class SmsServer
    {
        internal static string Url
        {
            get
            {
                var url = ConfigurationManager.AppSettings["SmsIrRestful.Url"];
                // The address comes from configuration with a local fallback, unlike the library,
                // which posts to the SMS provider's fixed public address.
                if (string.IsNullOrEmpty(url)) url = "http://localhost:8087/api/";
                return url.EndsWith("/") ? url : url + "/";
            }
        }

        internal static T Post<T>(string path, object body, string token = null)
        {
            using (var client = new HttpClient { BaseAddress = new Uri(Url) })
            {
                if (token != null) client.DefaultRequestHeaders.Add("x-sms-ir-secure-token", token);
                var content = new StringContent(JsonConvert.SerializeObject(body), Encoding.UTF8, "application/json");
                var response = client.PostAsync(path, content).Result;
                return JsonConvert.DeserializeObject<T>(response.Content.ReadAsStringAsync().Result);
            }
        }
    }

    public class TokenRequestObject
    {
        public string UserApiKey { get; set; }
        public string SecretKey { get; set; }
    }

    public class TokenResultObject
    {
        public string TokenKey { get; set; }
        public bool IsSuccessful { get; set; }
        public string Message { get; set; }
    }

    public class Token
    {
        // Returns the token, or null when the server refuses the key.
        public string GetToken(string userApiKey, string secretKey)
        {
            var result = SmsServer.Post<TokenResultObject>("Token", new TokenRequestObject { UserApiKey = userApiKey, SecretKey = secretKey });
            return result != null && result.IsSuccessful ? result.TokenKey : null;
        }
    }

    public class SentMessage
    {
        public long ID { get; set; }
        public string MobileNo { get; set; }
    }

    public class MessageSendObject
    {
        public string[] Messages { get; set; }
        public string[] MobileNumbers { get; set; }
        public string LineNumber { get; set; }
        public bool CanContinueInCaseOfError { get; set; }
    }

    public class MessageSendResponseObject
    {
        public SentMessage[] Ids { get; set; }
        public string BatchKey { get; set; }
        public bool IsSuccessful { get; set; }
        public string Message { get; set; }
    }

    public class MessageSend
    {
        public MessageSendResponseObject Send(string tokenKey, MessageSendObject message)
        {
            return SmsServer.Post<MessageSendResponseObject>("MessageSend", message, tokenKey);
        }
    }

    public class CustomerClubSend
    {
        public string[] Messages { get; set; }
        public string[] MobileNumbers { get; set; }
        public bool CanContinueInCaseOfError { get; set; }
    }

    public class CustomerClubInsertAndSendMessage
    {
        public string LastName { get; set; }
        public string Mobile { get; set; }
        public string BirthDay { get; set; }
        public string MessageText { get; set; }
    }

    /// <summary>
    /// This class has no members in this stub, unlike the library's contact class, which carries
    /// the contact's details.
    /// </summary>
    public class CustomerClubContact
    {
    }

    public class CustomerClubSendResponse
    {
        public SentMessage[] Ids { get; set; }
        public string BatchKey { get; set; }
        public bool IsSuccessful { get; set; }
        public string Message { get; set; }
    }

    public class CustomerClub
    {
        public CustomerClubSendResponse Send(string tokenKey, CustomerClubSend message)
        {
            return SmsServer.Post<CustomerClubSendResponse>("CustomerClub/Send", message, tokenKey);
        }

        public CustomerClubSendResponse AddContactAndSend(string tokenKey, CustomerClubInsertAndSendMessage[] contacts)
        {
            return SmsServer.Post<CustomerClubSendResponse>("CustomerClub/AddContactAndSend", contacts, tokenKey);
        }
    }
}
