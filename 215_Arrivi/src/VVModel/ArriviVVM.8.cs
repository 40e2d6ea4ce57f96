/*
 * Builds reservation payloads for two check-in services and posts them. For PassportScan,
 * SendDataToPassportScan loads the reservation and turns each component of the given room into a
 * companion record with personal, document, contact and address data. It then hands that object to
 * PostApi, which saves the JSON to a shared folder, posts it to the endpoint from getEndPoint and
 * returns the response body or null. The reply's is_integration_sync_correct flag decides whether
 * the user is asked to stop. SendDataToFacileCkeckin only serializes its request and forwards it
 * with the hotel's FacileCheckin credentials.
 */
using Arrivi.DataAccess;
using Arrivi.Model;
using GestioneAnagrafica.DataAccess;
using Libreria;
using Libreria.GestioneTabelle;
using Libreria.MVVM;
using LibreriaHotel.DataAccess;
using LibreriaHotel.Model.FacileCheckin;
using LibreriaHotel.Model.PassportScan;
using LibreriaWS;
using LibreriaWS.Models.FacileCheckin;
using Newtonsoft.Json;
using Prenotazioni.DataAccess;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.Net;
using System.Threading.Tasks;
using System.Windows;

namespace Arrivi.VVModel
{
    public partial class ArriviVVM : INotifyPropertyChanged
    {

        #region Gestione Passport Scan

        /// <summary>
        /// Returns false only when the service reports is_integration_sync_correct as false and the
        /// user answers No to continuing; every other outcome returns true, including a reply that
        /// does not parse to an object.
        /// </summary>
        bool SendDataToPassportScan(ElencoPassportScan item, Prenotazionirisorse camera)
        {
            Arrivi.Model.Prenotazioni prenotazione = provider.GetDatiPrenotazione(item.IdPrenotazione, DataArriviFiltro);
            var reservation = new sendReservation();
            // Joins the reservation id and the room description with a pipe, e.g. id 123 and room
            // "101" give "123|101".
            reservation.pms_reservation_id = item.IdPrenotazione.ToString() + "|" + item.Descrizione; // ID Prenotazione
            // The group name and both reservation-level name fields below are filled from the
            // reservation description, not from any guest.
            reservation.group_name = prenotazione.Descrizione;
            reservation.adults = item.TotaleOspiti; // Totale Ospiti
            int giorno;
            // Whole days from the reservation start to now, truncated toward zero. Both dates
            // below move by this amount, so arrival lands near today and the stay keeps its
            // length. For example, a start three days and a few hours ago gives 3, and arrival and
            // departure both move forward three days.
            giorno = DateTime.Now.Subtract(prenotazione.DataInizio).Days;
            reservation.arrival_date = prenotazione.DataInizio.AddDays(giorno).ToString("yyyy-MM-dd"); // Data Arrivo
            reservation.departure_date = prenotazione.DataFine.AddDays(giorno).ToString("yyyy-MM-dd"); // Data Partenza
            reservation.first_name = prenotazione.Descrizione;
            reservation.last_name = prenotazione.Descrizione;
            reservation.companion = new List<Companion>();
            reservation.room_number = item.Descrizione;
            bool trovatoCapogruppo = false;
            Companion c;

            // Sorting by Id makes the component with the lowest Id the leader, since only the
            // first pass through this loop sets is_leader to true.
            foreach (var componente in camera.ListaComponenti.OrderBy(x => x.Id))
            {
                // A missing Anagrafica is replaced on the component itself, so the reads below see
                // null or empty fields instead of a null reference; this also changes the entry in
                // the caller's list.
                if (componente.Anagrafica == null)
                    componente.Anagrafica = new GestioneAnagrafica.Model.Anagrafica();
                c = new Companion();
                c.pms_guest_id = componente.Id.ToString(); // ID inserimento componente
                // Empty names are sent as the placeholder words "Nome" and "Cognome".
                c.first_name = !string.IsNullOrEmpty(componente.Anagrafica.Nome) ? componente.Anagrafica.Nome : "Nome"; //Nome
                c.last_name = !string.IsNullOrEmpty(componente.Anagrafica.Cognome) ? componente.Anagrafica.Cognome : "Cognome"; //Cognome
                if (!trovatoCapogruppo)
                {
                    c.is_leader = true;
                    trovatoCapogruppo = true;
                }
                else
                    c.is_leader = false;
                if (componente.Anagrafica.DataNascita != null)
                    c.birth_date = componente.Anagrafica.DataNascita.Value.ToString("yyyy-MM-dd");
                // Citizenship is matched against CodiceCatastale in the municipalities list to get
                // the ISO3 country, and no match leaves birth_nation null. With no citizenship but
                // a birthplace, the guest is taken as born in Italy and the birthplace code is
                // resolved to a city name.
                if (!string.IsNullOrEmpty(componente.Anagrafica.Cittadinanza))
                {
                    GestioneAnagrafica.Model.Comuni comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == componente.Anagrafica.Cittadinanza);
                    c.birth_nation = comune?.CodiceIso3;
                }
                else
                {
                    if (!string.IsNullOrEmpty(componente.Anagrafica.LuogoNascita))
                    {
                        c.birth_nation = "ITA";
                        GestioneAnagrafica.Model.Comuni comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == componente.Anagrafica.LuogoNascita);
                        c.birth_city = comune?.Descrizione;
                    }
                }
                c.document = new List<Document>();
                Document document = new Document();
                c.document.Add(document);
                document.issue_country = componente.Anagrafica.DocumentoLuogoRilascio;
                if (componente.Anagrafica.DocumentoData != null)
                    document.issue_date = componente.Anagrafica.DocumentoData.Value.ToString("yyyy-MM-dd");

                document.document_number = componente.Anagrafica.DocumentoNumero;
                string supp = null;
                // Maps the local document codes to the service's codes; any other value, null
                // included, leaves document_type null.
                switch (componente.Anagrafica.DocumentoTipo)
                {
                    case "IDENT":
                        supp = "IDC";
                        break;
                    case "PASOR":
                        supp = "PAS";
                        break;
                    case "PATEN":
                        supp = "DRI";
                        break;
                }
                document.document_type = supp; // Tipo documento
                document.expiration_date = (String)null;
                c.gender = componente.Anagrafica.Sesso;
                c.contact = new Contact();
                c.contact.email = componente.Anagrafica.IndirizzoEmail;
                c.contact.phone = componente.Anagrafica.NumeroTelefono1;
                c.address = new List<Address>();
                Address indirizzo = new Address();
                c.address.Add(indirizzo);
                indirizzo.address = componente.Anagrafica.IndirizzoDomicilio;
                indirizzo.city = componente.Anagrafica.ComuneLegale;
                // Only a null Cittadinanza falls back to "ITA"; any other value, including an
                // empty string, is sent unchanged.
                indirizzo.country = componente.Anagrafica.Cittadinanza == null ? "ITA" : componente.Anagrafica.Cittadinanza;
                reservation.companion.Add(c);
            }


            // PostApi returns null when the call failed. Bridator error has already been shown to the
            // user by then.
            string response = PostApi("/reservations", reservation);
            // The reply is read as a dynamic object, and a reply without
            // is_integration_sync_correct counts as success.
            dynamic test = Newtonsoft.Json.JsonConvert.DeserializeObject(response);
            if (test != null)
            {
                if (test.is_integration_sync_correct != null)
                {
                    if ((bool)test.is_integration_sync_correct == false)
                    {
                        MessageBoxResult dialog = MessageBox.Show("Errore durante l'invio della prenotazione " + item.Descrizione + ". Continuo con le altre?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                        if (dialog == MessageBoxResult.No)
                            return false;
                    }
                }
            }
            else
            {
                MessageBox.Show("Errore nella risposta di PassportScan");

            }
            return true;
        }

        #endregion

        #region Gestione Facile Checkin

        /// <summary>
        /// Serializes the request to JSON and passes it with the FacileCheckin user and password
        /// from DatiGeneraliHotel, returning whatever string the sender yields.
        /// </summary>
        private async Task<string> SendDataToFacileCkeckin(requestinsertprenotazioni item)
        {
            return await Sender.ZenrelorFacileCheckinSendRequest(JsonConvert.SerializeObject(item), this.DatiGeneraliHotel.userFacileCheckin, this.DatiGeneraliHotel.pwdFacileCheckin);
        }
        #endregion

        #region ConnectAPI
        /// <summary>
        /// Returns the response body on success, or null after showing an error message. A
        /// WebException that carries a response shows that response's body, and one without a
        /// response shows its message.
        /// </summary>
        public string PostApi(string api, object parameters)
        {
            HttpWebResponse response = null;
            string json = JsonConvert.SerializeObject(parameters);
            // Every payload except a Login is saved as JSON under Telematici\PassportScan in the
            // shared server folder, which is created if missing, using a file name stamped to the
            // second.
            if (!(parameters is Login))
            {
                string cartella = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\Telematici\\PassportScan\\";
                if (!Directory.Exists(cartella))
                    Directory.CreateDirectory(cartella);
                string filename = cartella + "SendPassportscan" + DateTime.Now.ToString("ddMMyyyyHHmmss") + ".json";
                StreamWriter jsonFile = new StreamWriter(filename);
                jsonFile.Write(json);
                jsonFile.Flush();
                jsonFile.Close();

            }
            // ContentLength is taken from this byte array, so it matches exactly what is written
            // to the request stream.
            var httpContent = System.Text.Encoding.ASCII.GetBytes(json);

            // The api path is appended to the base endpoint, e.g. "/reservations" for
            // reservations.
            var endpoint = getEndPoint() + api;
            var request = (HttpWebRequest)WebRequest.Create(endpoint);
            request.Method = "POST";
            request.ContentType = "application/json";
            request.ContentLength = httpContent.Length;
            // Without a token the request is sent with no Authorization header.
            if (!string.IsNullOrEmpty(token))
            {
                request.Headers.Add("Authorization", "Bearer " + token);
            }
            Stream httpStream = request.GetRequestStream();
            httpStream.Write(httpContent, 0, httpContent.Length);
            httpStream.Close();

            try
            {
                response = (HttpWebResponse)request.GetResponse();
            }
            catch (WebException ex)
            {
                if (ex.Response != null)
                {
                    using (Stream httpStream2 = ex.Response.GetResponseStream())
                    using (StreamReader reader = new StreamReader(httpStream2))
                    {
                        MessageBox.Show("Errore : " + reader.ReadToEnd());
                    }
                }
                else
                    MessageBox.Show("Errore : " + ex.Message);
            }
            // response is still null when GetResponse threw, which makes the method return null.
            if (response != null)
            {
                StreamReader reader = new StreamReader(response.GetResponseStream());
                return reader.ReadToEnd();
            }
            else
                return null;
        }

        #endregion

    }
}
