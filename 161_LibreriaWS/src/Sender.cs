using System;
using System.Collections.Generic;
using System.IO;
using System.Net.Http;
using System.Net.Http.Headers;
using System.Text;
using System.Text.Json;
using System.Threading.Tasks;
using System.Xml;
using LibreriaWS.Models;
using LibreriaWS.Models.IstatSinfonia;

namespace LibreriaWS
{
    /// <summary>
    /// HTTP senders of the online payment services (Nexi pay-by-link, HotelPay, GestPay), of the
    /// usage-log service, of the channel managers, the door-lock server, the check-in, city-tax,
    /// ZTL and regional ISTAT services.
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

        /// <summary>Channel managers: the XML telegram is posted to the address followed by the operation.</summary>
        public static string BookingExpertUrl = "https://www.bookingexpert.example/xml/";
        public static string HotelManagementUrl = "https://www.hotelmanagement.example/xml/";
        public static string OctoRateUrl = "https://www.octorate.example/xml/";
        public static string ParityRateUrl = "https://www.parityrate.example/xml/";
        public static string HermesUrl = "https://www.hermes.example/xml/";

        /// <summary>SimpleBooking XML service (empty: the client's own endpoint), SiteMinder availability and PMS exchange services.</summary>
        public static string SimpleBookingUrl = "";
        public static string SiteMinderUrl = "https://www.siteminder.example/siteconnect";
        public static string SiteMinderPmsUrl = "https://www.siteminder.example/pmsxchange";

        /// <summary>Other HTTP services: the operation or resource is added to the address ({0} in Paytourist's is the town).</summary>
        public static string RevolutionPlusUrl = "https://www.revolutionplus.example/api/";
        public static string URWUrl = "https://www.urw.example/api/";
        public static string MRPrenoUrl = "https://www.mrpreno.example/api/voucher/";
        public static string FacileCheckinUrl = "https://www.facilecheckin.example/api/";
        public static string PaytouristUrl = "https://{0}.paytourist.example/api/";
        public static string ZtlUrl = "https://www.ztl.example/api/permessi";
        public static string IstatSinfoniaUrl = "https://www.sinfonia.example/api/";

        /// <summary>Token of the last RevolutionPlus login, carried by RevolutionPlusInvio.</summary>
        private static string RevolutionPlusToken;

        /// <summary>First sending of the days, or a resending that replaces them, to the regional ISTAT portal.</summary>
        public enum TipoOperazioneSinfonia
        {
            INVIO,
            REINVIO
        }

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

        /// <summary>Posts the JSON request to the ElveTra address the caller gives and returns the reply as text.</summary>
        public static Task<string> ElveTraSendRequest(string json, string url)
        {
            return PostAsync(url, json, null);
        }

        /// <summary>Posts the JSON request to the services address the caller gives and returns the reply as text.</summary>
        public static Task<string> CALTADEXServiziSendRequest(string json, string url)
        {
            return PostAsync(url, json, null);
        }

        /// <summary>
        /// Logs in to RevolutionPlus and keeps the token for RevolutionPlusInvio; returns the token,
        /// or null when the login fails.
        /// </summary>
        public static async Task<string> RevolutionPlusGetToken(string utente, string password, int ambiente)
        {
            string json = JsonSerializer.Serialize(new { username = utente, password = password, ambiente = ambiente });
            string risposta = await PostAsync(RevolutionPlusUrl + "token", json, null);
            RevolutionPlusToken = risposta.StartsWith("Errore") ? null : LeggiToken(risposta);
            return RevolutionPlusToken;
        }

        /// <summary>Sends the data to RevolutionPlus with the token of the last login and returns the JSON reply.</summary>
        public static Task<string> RevolutionPlusInvio(string json)
        {
            return PostAsync(RevolutionPlusUrl + "invio", json, new AuthenticationHeaderValue("Bearer", RevolutionPlusToken));
        }

        /// <summary>
        /// Sends a card operation (KR new card, RM card removed) to the Airvent lock server at the
        /// request's address and port; a failed call comes back with Success false.
        /// </summary>
        public static async Task<AirventResponse> AirventAddLog(AirventRequest request)
        {
            string url = "http://" + request.IndirizzoIP + ":" + request.Porta + "/";
            string risposta = await PostAsync(url, JsonSerializer.Serialize(request), null);
            try
            {
                return JsonSerializer.Deserialize<AirventResponse>(risposta) ?? new AirventResponse { Errore = risposta };
            }
            catch (JsonException)
            {
                return new AirventResponse { Success = false, Errore = risposta };
            }
        }

        /// <summary>Posts the XML telegram to BookingExpert for the operation (getreservations, sendavail, gettipol, sendconf).</summary>
        public static string BookingExpertSendRequest(string xml, string operazione)
        {
            return InviaAsync(HttpMethod.Post, BookingExpertUrl + operazione, xml, "text/xml", null, null).GetAwaiter().GetResult();
        }

        /// <summary>Posts the XML telegram to HotelManagement for the operation; the reply is also saved in the folder given.</summary>
        public static Task<string> HotelManagementSendRequest(string xml, string operazione, string percorso)
        {
            return InviaXmlAsync(HotelManagementUrl, xml, operazione, percorso);
        }

        /// <summary>Posts the XML telegram to OctoRate for the operation; the reply is also saved in the folder given.</summary>
        public static Task<string> OctoRateSendRequest(string xml, string operazione, string percorso)
        {
            return InviaXmlAsync(OctoRateUrl, xml, operazione, percorso);
        }

        /// <summary>Posts the XML telegram to ParityRate for the operation; the reply is also saved in the folder given.</summary>
        public static Task<string> ParityRateSendRequest(string xml, string operazione, string percorso)
        {
            return InviaXmlAsync(ParityRateUrl, xml, operazione, percorso);
        }

        /// <summary>Posts the XML telegram to Hermes for the operation; the reply is also saved in the folder given.</summary>
        public static Task<string> HermesSendRequest(string xml, string operazione, string percorso)
        {
            return InviaXmlAsync(HermesUrl, xml, operazione, percorso);
        }

        /// <summary>Sends the availability to SimpleBooking; true when the reply holds no Errors element.</summary>
        public static bool SimpleBookingSendAvail(string xml)
        {
            return SenzaErrori(ChiamaSimpleBooking(ws => ws.AvailabilityRQ(xml)));
        }

        /// <summary>Sends the rates to SimpleBooking; true when the reply holds no Errors element.</summary>
        public static bool SimpleBookingSendRate(string xml)
        {
            return SenzaErrori(ChiamaSimpleBooking(ws => ws.RateRQ(xml)));
        }

        /// <summary>Asks SimpleBooking for the reservations and returns the reply as XML text.</summary>
        public static string SimpleBookingGetReservations(string xml)
        {
            return ChiamaSimpleBooking(ws => ws.ResRQ(xml));
        }

        /// <summary>Confirms to SimpleBooking the reservations received and returns its reply as XML text.</summary>
        public static string SimpleBookingSendResponse(string xml)
        {
            return ChiamaSimpleBooking(ws => ws.ResRS(xml));
        }

        /// <summary>The WS-Security UsernameToken that goes in the Security header of the SiteMinder requests.</summary>
        public static XmlElement GetSiteMinderSecurityToken(string utente, string password)
        {
            const string wsse = "http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-wssecurity-secext-1.0.xsd";
            var doc = new XmlDocument();
            XmlElement token = doc.CreateElement("wsse", "UsernameToken", wsse);
            XmlElement username = doc.CreateElement("wsse", "Username", wsse);
            username.InnerText = utente;
            XmlElement pwd = doc.CreateElement("wsse", "Password", wsse);
            pwd.SetAttribute("Type", "http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-username-token-profile-1.0#PasswordText");
            pwd.InnerText = password;
            token.AppendChild(username);
            token.AppendChild(pwd);
            return token;
        }

        /// <summary>Reads the reservations from the SiteMinder PMS exchange service.</summary>
        public static WSSiteMinder.PmsXchangeService.ReadRQResponse SiteMinderReadRQ(WSSiteMinder.PmsXchangeService.ReadRQRequest request)
        {
            var ws = EndPoints.CreaIstanzaWSSiteMinderPmsXchange(SiteMinderPmsUrl);
            return ws.ReadRQ(request);
        }

        /// <summary>Notifies SiteMinder of the reservations taken in (or refused).</summary>
        public static WSSiteMinder.PmsXchangeService.NotifReportRQResponse SiteMinderOTA_NotifReportRQ(WSSiteMinder.PmsXchangeService.NotifReportRQRequest request)
        {
            var ws = EndPoints.CreaIstanzaWSSiteMinderPmsXchange(SiteMinderPmsUrl);
            return ws.NotifReportRQ(request);
        }

        /// <summary>Asks SiteMinder for the availability and returns its OTA_HotelAvailRS.</summary>
        public static WSSiteMinder.OTA_HotelAvailRS SiteMinder_HotelAvailRQ(WSSiteMinder.HotelAvailRQRequest request)
        {
            var ws = EndPoints.CreaIstanzaWSSiteMinder(SiteMinderUrl);
            return ws.HotelAvailRQ(request).OTA_HotelAvailRS;
        }

        /// <summary>Sends the availability to SiteMinder and returns its OTA_HotelAvailNotifRS.</summary>
        public static WSSiteMinder.OTA_HotelAvailNotifRS SiteMinderOTA_HotelAvailNotifRQ(WSSiteMinder.HotelAvailNotifRQRequest request)
        {
            var ws = EndPoints.CreaIstanzaWSSiteMinder(SiteMinderUrl);
            return ws.HotelAvailNotifRQ(request).OTA_HotelAvailNotifRS;
        }

        /// <summary>Asks the ZTL service for the access permit of a plate; returns null when granted, else the error.</summary>
        public static string RilascioPermessi(string utente, string password, string codicefiscale, string targa, int softwaremediaasset, int tipoveicolo)
        {
            string json = JsonSerializer.Serialize(new { codiceFiscale = codicefiscale, targa = targa, softwareMediaAsset = softwaremediaasset, tipoVeicolo = tipoveicolo });
            var autorizzazione = new AuthenticationHeaderValue("Basic", Convert.ToBase64String(Encoding.UTF8.GetBytes(utente + ":" + password)));
            var risposta = InviaConEsitoAsync(HttpMethod.Post, ZtlUrl, json, autorizzazione, null).GetAwaiter().GetResult();
            return risposta.Item1 ? null : risposta.Item2;
        }

        /// <summary>Posts the JSON request to the URW engine (idurw names the engine, empty for the default) for the operation.</summary>
        public static Task<string> URWSendRequest(string idurw, string operazione, string json)
        {
            var intestazioni = string.IsNullOrEmpty(idurw) ? null : new Dictionary<string, string> { { "IdURW", idurw } };
            return InviaAsync(HttpMethod.Post, URWUrl + operazione, json, "application/json", null, intestazioni);
        }

        /// <summary>Asks MRPreno for the voucher and returns its JSON reply (code, result).</summary>
        public static Task<string> MRPrenoSendRequest(string voucher)
        {
            return InviaAsync(HttpMethod.Get, MRPrenoUrl + Uri.EscapeDataString(voucher ?? ""), null, null, null, null);
        }

        /// <summary>Posts the JSON request to the FacileCheckin service with the hotel's user and password; null when the call fails.</summary>
        public static async Task<string> ZenrelorFacileCheckinSendRequest(string json, string utente, string password)
        {
            var autorizzazione = new AuthenticationHeaderValue("Basic", Convert.ToBase64String(Encoding.UTF8.GetBytes(utente + ":" + password)));
            var risposta = await InviaConEsitoAsync(HttpMethod.Post, FacileCheckinUrl, json, autorizzazione, null);
            return risposta.Item1 ? risposta.Item2 : null;
        }

        /// <summary>Sends the city-tax data of a town to Paytourist (resource e.g. reservations); true when accepted.</summary>
        public static async Task<bool> PaytouristSendRequest(string comune, string token, string codicestruttura, string risorsa, string json)
        {
            string url = string.Format(PaytouristUrl, comune.ToLowerInvariant()) + codicestruttura + "/" + risorsa;
            var risposta = await InviaConEsitoAsync(HttpMethod.Post, url, json, new AuthenticationHeaderValue("Bearer", token), null);
            return risposta.Item1;
        }

        /// <summary>The last day sent to the regional ISTAT portal (dataUltimaRilevazione ddMMyyyy, empty when none).</summary>
        public static async Task<UltimaMovimentazioneResponse> IstatSinfoniaUltimaMovimentazione(string cusr, string apikey)
        {
            var risposta = await InviaConEsitoAsync(HttpMethod.Get, IstatSinfoniaUrl + "ultimaMovimentazione", null, null, IntestazioniSinfonia(cusr, apikey));
            return risposta.Item1 ? Leggi<UltimaMovimentazioneResponse>(risposta.Item2) ?? new UltimaMovimentazioneResponse() : new UltimaMovimentazioneResponse();
        }

        /// <summary>Sends (POST) or resends (PUT) the days to the regional ISTAT portal; esito false with the error when refused.</summary>
        public static async Task<EsitoResponse> IstatSinfoniaInviaMovimentazione(string cusr, string apikey, TipoOperazioneSinfonia tipo, MovimentazioneRequest movimentazione)
        {
            HttpMethod metodo = tipo == TipoOperazioneSinfonia.INVIO ? HttpMethod.Post : HttpMethod.Put;
            var risposta = await InviaConEsitoAsync(metodo, IstatSinfoniaUrl + "movimentazione", JsonSerializer.Serialize(movimentazione), null, IntestazioniSinfonia(cusr, apikey));
            var esito = Leggi<EsitoResponse>(risposta.Item2) ?? new EsitoResponse { errore = risposta.Item2 };
            esito.esito = risposta.Item1 && string.IsNullOrEmpty(esito.errore);
            return esito;
        }

        /// <summary>Reads back from the regional ISTAT portal the day sent; null when the portal holds none.</summary>
        public static async Task<MovimentazioneRequest> IstatSinfoniaRecuperaMovimentazione(string cusr, string apikey, DateTime data)
        {
            var risposta = await InviaConEsitoAsync(HttpMethod.Get, IstatSinfoniaUrl + "movimentazione/" + data.ToString("ddMMyyyy"), null, null, IntestazioniSinfonia(cusr, apikey));
            return risposta.Item1 ? Leggi<MovimentazioneRequest>(risposta.Item2) : null;
        }

        /// <summary>Deletes from the regional ISTAT portal the day given and every later day.</summary>
        public static async Task<EsitoResponse> CancellaMovimentazione(string cusr, string apikey, DateTime data)
        {
            var risposta = await InviaConEsitoAsync(HttpMethod.Delete, IstatSinfoniaUrl + "movimentazione/" + data.ToString("ddMMyyyy"), null, null, IntestazioniSinfonia(cusr, apikey));
            var esito = Leggi<EsitoResponse>(risposta.Item2) ?? new EsitoResponse { errore = risposta.Item1 ? null : risposta.Item2 };
            esito.esito = risposta.Item1 && string.IsNullOrEmpty(esito.errore);
            return esito;
        }

        /// <summary>
        /// Sends the month's movements to the regional GIES check-in service at url with the
        /// structure's user and password, and returns the receipts of the days sent.
        /// </summary>
        public static async Task<Gies.ricevutaBean[]> GiesSendRequest(string url, string utente, string password, Gies.inviaMovimentazione request)
        {
            var binding = new System.ServiceModel.BasicHttpBinding(url.StartsWith("https", StringComparison.OrdinalIgnoreCase) ? System.ServiceModel.BasicHttpSecurityMode.Transport : System.ServiceModel.BasicHttpSecurityMode.TransportCredentialOnly);
            binding.Security.Transport.ClientCredentialType = System.ServiceModel.HttpClientCredentialType.Basic;
            binding.MaxReceivedMessageSize = int.MaxValue;
            var factory = new System.ServiceModel.ChannelFactory<Gies.GestioneCheckinV2Impl>(binding, new System.ServiceModel.EndpointAddress(url));
            factory.Credentials.UserName.UserName = utente;
            factory.Credentials.UserName.Password = password;
            try
            {
                var risposta = await factory.CreateChannel().inviaMovimentazioneAsync(request);
                return risposta.@return;
            }
            finally
            {
                factory.Abort();
            }
        }

        private static Dictionary<string, string> IntestazioniSinfonia(string cusr, string apikey)
        {
            return new Dictionary<string, string> { { "CUSR", cusr }, { "x-api-key", apikey } };
        }

        private static T Leggi<T>(string json) where T : class
        {
            try
            {
                return string.IsNullOrEmpty(json) ? null : JsonSerializer.Deserialize<T>(json);
            }
            catch (JsonException)
            {
                return null;
            }
        }

        private static async Task<string> InviaXmlAsync(string indirizzo, string xml, string operazione, string percorso)
        {
            string risposta = await InviaAsync(HttpMethod.Post, indirizzo + operazione, xml, "text/xml", null, null);
            if (!string.IsNullOrEmpty(percorso) && Directory.Exists(percorso))
                File.WriteAllText(Path.Combine(percorso, "risposta" + operazione + DateTime.Now.ToString("ddMMyyyyHHmmssfff") + ".xml"), risposta);
            return risposta;
        }

        private static string ChiamaSimpleBooking(Func<wssimplebooking.XmlServiceSoapClient, XmlNode> operazione)
        {
            var ws = string.IsNullOrEmpty(SimpleBookingUrl)
                ? EndPoints.CreaIstanzaWSSimpleBooking()
                : new wssimplebooking.XmlServiceSoapClient(wssimplebooking.XmlServiceSoapClient.EndpointConfiguration.XmlServiceSoap, SimpleBookingUrl);
            XmlNode risposta = operazione(ws);
            return risposta?.OuterXml;
        }

        private static bool SenzaErrori(string xml)
        {
            if (string.IsNullOrEmpty(xml)) return false;
            var doc = new XmlDocument();
            doc.LoadXml(xml);
            return doc.GetElementsByTagName("Errors").Count == 0 && doc.GetElementsByTagName("Error").Count == 0;
        }

        /// <summary>Like InviaAsync, with whether the server answered with a success status.</summary>
        private static async Task<Tuple<bool, string>> InviaConEsitoAsync(HttpMethod metodo, string url, string json, AuthenticationHeaderValue autorizzazione, IDictionary<string, string> intestazioni)
        {
            try
            {
                using (var request = new HttpRequestMessage(metodo, url))
                {
                    if (json != null)
                        request.Content = new StringContent(json, Encoding.UTF8, "application/json");
                    request.Headers.Authorization = autorizzazione;
                    if (intestazioni != null)
                        foreach (var intestazione in intestazioni)
                            request.Headers.TryAddWithoutValidation(intestazione.Key, intestazione.Value);
                    using (var response = await client.SendAsync(request))
                    {
                        return Tuple.Create(response.IsSuccessStatusCode, await response.Content.ReadAsStringAsync());
                    }
                }
            }
            catch (Exception ex)
            {
                return Tuple.Create(false, "Errore " + ex.Message);
            }
        }

        private static Task<string> PostAsync(string url, string json, AuthenticationHeaderValue autorizzazione)
        {
            return InviaAsync(HttpMethod.Post, url, json, "application/json", autorizzazione, null);
        }

        private static async Task<string> InviaAsync(HttpMethod metodo, string url, string testo, string tipo, AuthenticationHeaderValue autorizzazione, IDictionary<string, string> intestazioni)
        {
            try
            {
                using (var request = new HttpRequestMessage(metodo, url))
                {
                    if (testo != null)
                        request.Content = new StringContent(testo, Encoding.UTF8, tipo);
                    request.Headers.Authorization = autorizzazione;
                    if (intestazioni != null)
                        foreach (var intestazione in intestazioni)
                            request.Headers.TryAddWithoutValidation(intestazione.Key, intestazione.Value);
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
