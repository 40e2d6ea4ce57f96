/*
 * Gets a bearer token in the constructor by posting a password-grant form to BaseUrl + "/token".
 * InvokeUrl then sends JSON POST requests with that token to other paths under the same BaseUrl.
 * The token is set only in the constructor, so an instance exists only after a successful login; a
 * failed request surfaces as the exception thrown by GetResponse.
 */
using System;
using System.Net;
using System.IO;
using System.Text;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;

namespace UpdateContratti
{
    public class ApiWrapper
    {
        public string Username { get; private set; }
        public string BaseUrl { get; private set; }
        public string Token { get; private set; }


        public ApiWrapper(string baseUrl, string username, string password)
        {

            BaseUrl = baseUrl;
            Username = username;

            HttpWebRequest request = WebRequest.Create(baseUrl + "/token") as HttpWebRequest;
            request.Method = "POST";
            request.ContentType = "application/x-www-form-urlencoded";
            request.CookieContainer = new CookieContainer();

            // Both values are URL-escaped so characters such as & or = cannot split the form body,
            // and a null becomes an empty field.
            string dataUsr = string.Format(
                "grant_type=password&userName={0}&password={1}",
                Uri.EscapeDataString(username ?? string.Empty),
                Uri.EscapeDataString(password ?? string.Empty)
            );

            byte[] data = UTF8Encoding.UTF8.GetBytes(dataUsr);
            // ContentLength must be set before the request stream is opened, and it is the UTF-8
            // byte count of the form text.
            request.ContentLength = data.Length;

            using (Stream stream = request.GetRequestStream())
            {
                stream.Write(data, 0, data.Length);
            }

            HttpWebResponse response = (HttpWebResponse)request.GetResponse();
            Encoding enc = System.Text.Encoding.GetEncoding(response.CharacterSet);

            using (StreamReader reader = new StreamReader(response.GetResponseStream(), enc))
            {
                string responseText = reader.ReadToEnd();
                JObject obj = JsonConvert.DeserializeObject<JObject>(responseText);
                // If the reply has no access_token member, the indexer returns null and this line
                // throws.
                Token = obj["access_token"].ToString();
            }
        }

        internal object InvokeUrl<T>(string url, object parameters = null)
        {
            string txt = Newtonsoft.Json.JsonConvert.SerializeObject(parameters);

            HttpWebRequest request = WebRequest.Create(BaseUrl + url) as HttpWebRequest;
            request.Method = "POST";

            request.Headers.Add("Authorization", "Bearer " + Token);
            request.ContentType = "application/json";
            request.Expect = "application/json";
            // With null parameters the request goes out with an empty body, and the serialized
            // text goes unused.
            request.ContentLength = 0;

            if (parameters != null)
            {
                // StreamWriter writes UTF-8 by default, so the length is counted in UTF-8 bytes; a
                // character like è adds 2, not 1.
                request.ContentLength = Encoding.UTF8.GetByteCount(txt);
                using (StreamWriter sw = new StreamWriter(request.GetRequestStream()))
                {
                    sw.Write(txt);
                }
            }

            HttpWebResponse response = request.GetResponse() as HttpWebResponse;
            Encoding enc = System.Text.Encoding.GetEncoding(response.CharacterSet);

            using (StreamReader rdr = new StreamReader(response.GetResponseStream(), enc))
            {
                string resp = rdr.ReadToEnd();
                // The result comes back typed as object, so callers cast it back to T.
                return JsonConvert.DeserializeObject<T>(resp);
            }

        }

    }

}
