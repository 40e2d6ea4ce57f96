using System;
using System.Net.Http;
using System.Net.Http.Headers;
using System.Text;
using System.Text.Json;
using System.Threading.Tasks;

namespace LibreriaWS
{
    /// <summary>
    /// HTTP senders of the online payment services (Nexi pay-by-link, HotelPay, GestPay) and of
    /// the usage-log service.
    /// Each call returns the body of the reply as text; a failure of the call itself comes back
    /// as text too, with the prefix the callers look for ("ERR - " for Nexi, "Errore" for the
    /// others), so the caller shows it instead of parsing it.
    /// </summary>
    public static class Sender
    {
        /// <summary>HotelPay service; the token call comes first, the other calls carry the token.</summary>
        public static string HotelPayUrl = "https://www.hotelpay.example/api/";
        public static string HotelPayUtente = "YOUR_HOTELPAY_USER";
        public static string HotelPayPassword = "YOUR_HOTELPAY_PASSWORD";

        /// <summary>GestPay REST service: the payment is created with the shop's API key.</summary>
        public static string GestPayUrl = "https://ecomms2s.sella.it/api/v1/payment/create/";

        /// <summary>Usage-log service: one record a call, posted as JSON.</summary>
        public static string ContelaUrl = "";

        private static readonly HttpClient client = new HttpClient();

        /// <summary>
        /// Posts the JSON request to the Nexi pay-by-link address and returns the JSON reply;
        /// on a failed call it returns "ERR - " and the reason.
        /// </summary>
        public static string NexiSendRequest(string url, string json)
        {
            try
            {
                using (var content = new StringContent(json, Encoding.UTF8, "application/json"))
                using (var response = client.PostAsync(url, content).GetAwaiter().GetResult())
                {
                    return response.Content.ReadAsStringAsync().GetAwaiter().GetResult();
                }
            }
            catch (Exception ex)
            {
                return "ERR - " + ex.Message;
            }
        }

        /// <summary>
        /// Asks HotelPay for an access token with the configured user and password and returns
        /// it (the "token" member of the reply, or the reply itself when it is a bare string).
        /// </summary>
        public static async Task<string> HotelPayRequestTokenAsync()
        {
            string json = JsonSerializer.Serialize(new { username = HotelPayUtente, password = HotelPayPassword });
            string risposta = await PostAsync(HotelPayUrl + "token", json, null);
            return LeggiToken(risposta);
        }

        /// <summary>
        /// Reads the operations HotelPay holds for a booking of a property; controllo is the
        /// check value the caller computes from the same fields and the secret key.
        /// </summary>
        public static async Task<string> HotelPayGetoperazioniAsync(string idprenotazione, string idstruttura, string controllo, string token)
        {
            string json = JsonSerializer.Serialize(new { IdPrenotazione = idprenotazione, IdStruttura = idstruttura, Controllo = controllo });
            return await PostAsync(HotelPayUrl + "operazioni", json, new AuthenticationHeaderValue("Bearer", token));
        }

        /// <summary>Sends a payment request to HotelPay and returns its JSON reply (esito, errori).</summary>
        public static async Task<string> HotelPaySendRequest(string json)
        {
            string token = await HotelPayRequestTokenAsync();
            return await PostAsync(HotelPayUrl + "richiesta", json, new AuthenticationHeaderValue("Bearer", token));
        }

        /// <summary>
        /// Creates a GestPay payment with the shop's API key and returns the JSON reply
        /// (error.code 0 on success).
        /// </summary>
        public static async Task<string> GestPaySendRequest(string json, string apikey)
        {
            return await PostAsync(GestPayUrl, json, new AuthenticationHeaderValue("apikey", apikey));
        }

        /// <summary>Posts a usage record to the usage-log service and returns its reply as text.</summary>
        public static async Task<string> ContelaAddLog(Models.ContelaRequest request)
        {
            return await PostAsync(ContelaUrl, JsonSerializer.Serialize(request), null);
        }

        private static async Task<string> PostAsync(string url, string json, AuthenticationHeaderValue autorizzazione)
        {
            try
            {
                using (var request = new HttpRequestMessage(HttpMethod.Post, url))
                {
                    request.Content = new StringContent(json, Encoding.UTF8, "application/json");
                    request.Headers.Authorization = autorizzazione;
                    using (var response = await client.SendAsync(request))
                    {
                        return await response.Content.ReadAsStringAsync();
                    }
                }
            }
            catch (Exception ex)
            {
                return "Errore " + ex.Message;
            }
        }

        private static string LeggiToken(string risposta)
        {
            try
            {
                using (var doc = JsonDocument.Parse(risposta))
                {
                    if (doc.RootElement.ValueKind == JsonValueKind.Object && doc.RootElement.TryGetProperty("token", out JsonElement token))
                        return token.GetString();
                    if (doc.RootElement.ValueKind == JsonValueKind.String)
                        return doc.RootElement.GetString();
                }
            }
            catch (JsonException)
            {
            }
            return risposta;
        }
    }
}
