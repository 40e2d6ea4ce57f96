/*
 * Runs the arrival check-in flow for a booking's rooms: it reloads the booking, prepares its
 * guests, records their entry and sends the data to outside services. EntrataSingoli fills the
 * shared CameraCorrente and ListaComponenti, and for one license code it also fills the guests'
 * personal records from the MrPreno service. ConfermaEntrataOspiti later reads ListaCamereArrivo
 * and PrenotazioneCorrente. It picks a single pre-check-in route (plain provider, URW, Hoau or
 * Tiger), then records entry room by room, with an optional PassportScan upload. The remaining
 * methods handle select-all toggles, the privacy-form page and printing.
 */
using Arrivi.DataAccess;
using Arrivi.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.Framework;
using Libreria.GestioneTabelle;
using LibreriaHotel;
using LibreriaHotel.Model;
using LibreriaModelStampe;
using LibreriaStampe;
using LibreriaWS;
using LibreriaWS.Models.Diariopax;
using LibreriaWS.Models.Hoau;
using LibreriaWS.Models.Righedd;
using Newtonsoft.Json;
using Prenotazioni.Framework;
using Prenotazioni.Model;
using Prenotazioni.Stampa;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data;
using System.IO;
using System.Linq;
using System.Text;
using System.Threading.Tasks;
using System.Windows;
using System.Windows.Controls;
using System.Xml.XPath;
using static System.Net.WebRequestMethods;

namespace Arrivi.VVModel
{
    public partial class ArriviVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Sends the rooms' check-in records to URW as one JSON array. The request and the response
        /// are each saved as timestamped files in a shared folder. If no record has complete guest
        /// data, it writes and shows a warning instead of sending.
        /// </summary>
        private void PreCheckinURW(int idprenotazione, ObservableCollection<Prenotazionirisorse> listaCamereArrivo)
        {
            string json;
            // Builds a UNC path of the form \\server\share\Telematici\URW\ from the global
            // settings, and creates the folder if it does not exist.
            String localdir = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Telematici\URW\";
            if (!Directory.Exists(localdir)) Directory.CreateDirectory(localdir);

            // The URW id comes from InterfacciamentoTV when that object exists, otherwise from the
            // hotel's general data.
            List<CheckinURW> ci = provider.PreCheckinURW(idprenotazione, listaCamereArrivo, InterfacciamentoTV != null ? InterfacciamentoTV.IdURW : DatiGeneraliHotel.IdURW);
            // Room ids and the count are taken before filtering, so a warning can name every room
            // in the arrival.
            List<string> listaroom = ci.Select(x => x.RoomId).ToList();
            int camereok = ci.Count();
            // A record is sent only if surname, email and voucher are all non-empty. For example,
            // with three records where one lacks an email, two are sent and the third is dropped
            // without a message.
            ci = ci.Where(x => !string.IsNullOrEmpty(x.Cognome) && !string.IsNullOrEmpty(x.Email) && !string.IsNullOrEmpty(x.Voucher)).ToList();
            if (ci.Count == 0)
            {
                // The warning is raised only when the provider returned records and every one of
                // them failed the filter. An empty provider result does nothing.
                if (camereok != 0)
                {
                    var messaggio = new StringBuilder("Attenzione checkin TV non effettuato camere : ");
                    foreach (string s in listaroom)
                    {
                        messaggio.Append(s);
                        // Puts a separator between room ids but not after the last, so rooms 101
                        // and 102 give "101 - 102".
                        if (s != listaroom.Last()) messaggio.Append(" - ");
                    }
                    messaggio.Append(" per mancanza di dati anagrafici");
                    // The warning text goes to a file with a .json extension, named with a
                    // day-month-year-time stamp, before it is shown on screen.
                    var file = new StreamWriter(localdir + "checkinnoneffettuato" + DateTime.Now.ToString("ddMMyyyyhhmmss") + ".json");
                    try
                    {

                        file.Write(messaggio);
                        file.Flush();
                        file.Close();
                    }
                    finally
                    {
                        // The finally block disposes the writer even if Write or Flush throws.
                        if (file != null) ((IDisposable)file).Dispose();
                    }
                    MessageBox.Show(messaggio.ToString());
                }

            }
            else
            {
                json = JsonConvert.SerializeObject(ci);
                // The request body is saved before sending, so it is on disk even if the send
                // fails.
                using (var file = new StreamWriter(localdir + "checkin" + DateTime.Now.ToString("ddMMyyyyhhmmss") + ".json")) { file.Write(json); file.Flush(); file.Close(); }

                try
                {
                    // The asynchronous send is run on the thread pool and waited on with Result,
                    // so the UI thread blocks until URW answers.
                    var resp = Task.Run<string>(async () => { return await Sender.URWSendRequest("", "Checkin", json); }).Result;
                    using (var file = new StreamWriter(localdir + "respcheckin" + DateTime.Now.ToString("ddMMyyyyhhmmss") + ".json")) { file.Write(resp); file.Flush(); file.Close(); }
                    // The response is parsed without a fixed type, so esito and errori are read by
                    // name at run time.
                    dynamic r = JsonConvert.DeserializeObject(resp);
                    if (r == null)
                    {
                        MessageBox.Show("Impossibile deserializzare " + resp);
                        return;
                    }
                    // Only an esito of "NOK" shows an error. Any other value counts as success.
                    if (r.esito == "NOK")
                    {
                        MessageBox.Show("Errore CHECKIN URW : " + r.errori);
                    }
                }
                catch (Exception)
                {

                }
            }
        }

        private void PreCheckinHoau(int idprenotazione, ObservableCollection<Prenotazionirisorse> listaCamereArrivo)
        {
            // The provider builds one event per arriving room or guest. Each event is sent
            // separately below.
            List<Pmsevent> ci = provider.PreCheckinHoau(idprenotazione, listaCamereArrivo);
            // Each event is saved as bridator own request, one JSON object per call.
            foreach (Pmsevent p in ci)
            {
                string pjson = JsonConvert.SerializeObject(p);
                VarieHotel.HoauSaveRequest(pjson);
            }
        }

        private void PreCheckinTiger(int idprenotazione, ObservableCollection<Prenotazionirisorse> listaCamereArrivo)
        {
            // Each string from the provider is already a full request and is saved as it is.
            List<string> ci = provider.PreCheckTiger(idprenotazione, listaCamereArrivo);
            foreach (string p in ci)
            {
              VarieHotel.TigerSaveRequest(p);
            }
        }

        /// <summary>
        /// Opens the check-in page for one room after rereading its booking, so that a check-in
        /// done on another workstation is noticed first.
        /// </summary>
        internal void EntrataSingoli(Prenotazionirisorse prenotazionirisorse)
        {
            int id = provider.GetIdPrenotazione(prenotazionirisorse.Id);
            // The booking is reread with the current arrival-date and status filters. A null
            // result means it no longer matches them and is treated as already checked in.
            PrenotazioneCorrente = provider.RileggiPrenotazione(id, DataArriviFiltro, ListaStatoFiltro);
            if (PrenotazioneCorrente == null)
            {
                MessageBox.Show("Check-in effettuato da altra postazione!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.None);
                InfoPage.EsciPage(ListaUC);
                GetPrenotazioni();
            }
            else
            {
                CameraCorrente = prenotazionirisorse;
                // A new list replaces the old one, so guests from an earlier room do not carry
                // over. Each guest is linked back to the room and marked selected.
                ListaComponenti = new ObservableCollection<Prenotazionicomponenti>();
                foreach (var l in CameraCorrente.ListaComponenti)
                {
                    l.CameraArrivo = prenotazionirisorse;
                    ListaComponenti.Add(l);
                    l.swSelezionato = true;
                }
                // The MrPreno update runs only after ListaComponenti is filled, because it writes
                // guests into that list by position.
                if (InfoGlobali.LicenzaUso == "615" && !string.IsNullOrEmpty(PrenotazioneCorrente.Voucher)) AggiornaOccupantiMrPreno();
                InfoPage.CambiaPage<UCArriviCheckin>(ListaUC, this);
            }
        }

        /// <summary>
        /// Copies guests from a MrPreno booking, found by voucher, into the personal records of the
        /// current room's guests.
        /// </summary>
        private void AggiornaOccupantiMrPreno()
        {
            // The request is made outside the try, so a failure here is not caught by the catch
            // below.
            string ret = Task.Run<string>(async () => { return await Sender.MRPrenoSendRequest(PrenotazioneCorrente.Voucher); }).Result;
            try
            {
                MrPrenoResponse ritorno = JsonConvert.DeserializeObject<MrPrenoResponse>(ret);
                if (ritorno.code != 200)
                {
                    MessageBox.Show(ritorno.result.ToString());

                }
                else
                {
                    string descrizione;
                    int rigaanagrafica = 0;
                    // The n-th returned guest goes to the n-th component. The counter moves for
                    // every entry, so a skipped entry leaves its slot unchanged. Example: three
                    // entries, the second with no last name, two components: entry 1 fills slot 0,
                    // slot 1 stays as it was, and entry 3 is ignored.
                    foreach (var a in ritorno.message)
                    {
                        rigaanagrafica++;
                        if (ListaComponenti.Count() >= rigaanagrafica && !string.IsNullOrEmpty(a.lastname))
                        {
                            Prenotazionicomponenti occorrente = ListaComponenti[rigaanagrafica - 1];
                            // An existing record mapped to the MrPreno id is updated. Otherwise a
                            // new one is created with type "01" and carries that id as its
                            // mapping.
                            var anagraficaxcambio = GestioneAnagraficaProvider.GetAnagraficaMappata(a.id);
                            if (anagraficaxcambio == null)
                            {
                                anagraficaxcambio = new Anagrafica() { TipoSoggetto = "01", IdMappatura = a.id };
                            }
                            anagraficaxcambio.Cognome = a.lastname;
                            anagraficaxcambio.Nome = a.name;
                            anagraficaxcambio.RagionprineVane = anagraficaxcambio.Cognome + " " + anagraficaxcambio.Nome;
                            anagraficaxcambio.IndirizzoLegale = a.address;
                            anagraficaxcambio.LocalitaLegale = a.city;
                            // City, state, birth place and document place are turned into registry
                            // codes through LeggiComune. A value with no match stores null code
                            // and description.
                            anagraficaxcambio.ComuneLegale = LeggiComune(a.city, out descrizione);
                            anagraficaxcambio.DescrizioneComuneLegale = descrizione;
                            anagraficaxcambio.CapComuneLegale = Convert.ToInt32(a.zip_code);
                            anagraficaxcambio.Cittadinanza = LeggiComune(a.state, out descrizione);
                            anagraficaxcambio.DescrizioneCittadinanza = descrizione;
                            if (a.birth_date != null) anagraficaxcambio.DataNascita = a.birth_date.date;
                            anagraficaxcambio.LuogoNascita = LeggiComune(a.birth_place, out descrizione);
                            anagraficaxcambio.DescrizioneLuogoNascita = descrizione;
                            string tipodocumento = null;
                            // The first matching keyword wins, checked on lower case: "ident"
                            // gives IDENT, "paten" gives PATEN, "pasor" or "passap" gives PASOR,
                            // and anything else leaves the type null.
                            if (a.identity_document_type != null)
                            {
                                if (a.identity_document_type.ToLower().Contains("ident")) tipodocumento = "IDENT";
                                else if (a.identity_document_type.ToLower().Contains("paten")) tipodocumento = "PATEN";
                                else if (a.identity_document_type.ToLower().Contains("pasor") || a.identity_document_type.ToLower().Contains("passap")) tipodocumento = "PASOR";
                            }
                            anagraficaxcambio.DocumentoTipo = tipodocumento;
                            anagraficaxcambio.DocumentoNumero = a.identity_document_num;
                            anagraficaxcambio.DocumentoLuogoRilascio = LeggiComune(a.identity_document_release_place, out descrizione);
                            anagraficaxcambio.DescrizioneLuogoRilascio = descrizione;
                            if (a.identity_document_release_date != null) anagraficaxcambio.DocumentoData = a.identity_document_release_date.date;
                            // The record is saved before bridator Id is copied to the component, so a
                            // new record has a usable Id at that point.
                            GestioneAnagraficaProvider.PutAnagrafica(anagraficaxcambio);
                            occorrente.IdAnagrafica = anagraficaxcambio.Id;
                            occorrente.Anagrafica = anagraficaxcambio;
                        }
                    }
                }
            }
            catch (Exception ex)
            {
                // An exception midway leaves guests handled before it already saved and linked.
                MessageBox.Show("Errore durante l'invio della richiesta a MrPreno" + Environment.NewLine + (ex.InnerException ?? ex).ToString());
            }
        }

        /// <summary>
        /// Returns the registry code of the municipality whose name matches the input and outputs
        /// its stored description. It returns null for empty input, for "italia" or when nothing
        /// matches.
        /// </summary>
        private string LeggiComune(string valore, out string descrizione)
        {
            string codicecatastale = null;
            descrizione = null;
            if (!string.IsNullOrEmpty(valore))
            {
                string valorepulito = valore.ToLower();
                int pos1 = valorepulito.IndexOf('(');
                int pos2 = valorepulito.IndexOf(')');
                // Text from the first "(" on is dropped when a ")" follows it, so "Roma (RM)"
                // becomes "roma".
                if (pos1 >= 0 && pos2 >= 0 && pos2 > pos1)
                {
                    valorepulito = valorepulito.Substring(0, pos1).Trim();
                }
                if (valorepulito != "italia")
                {
                    // Matching ignores case but needs the whole name to be equal. The description
                    // returned keeps the list's own casing.
                    Comuni comune = ListaComuni.FirstOrDefault(x => x.Descrizione.ToLower() == valorepulito);
                    if (comune != null)
                    {
                        codicecatastale = comune.CodiceCatastale;
                        descrizione = comune.Descrizione;
                    }
                }
            }
            return codicecatastale;
        }

        /// <summary>
        /// Only the guests of CameraCorrente are changed, not those of other rooms in the arrival.
        /// </summary>
        internal void SelezionaTutti(bool selezione)
        {
            foreach (var p in CameraCorrente.ListaComponenti)
            {
                p.swSelezionato = selezione;
            }
        }

        /// <summary>
        /// Finishes check-in for every room in ListaCamereArrivo, then either closes the page for
        /// an external caller or returns to the booking list.
        /// </summary>
        internal void ConfermaEntrataOspiti()
        {
            bool sw;
            // The plain provider pre-check-in runs only when InterfacciamentoTV exists, has no URW
            // or Hoau user id, has Tiger off, and the hotel has no URW id. Every other case goes
            // to the else branch.
            if ((InterfacciamentoTV == null || (interfacciamentotv != null && string.IsNullOrEmpty(InterfacciamentoTV.IdURW) && string.IsNullOrEmpty(InterfacciamentoTV.userIdHoau))) && string.IsNullOrEmpty(DatiGeneraliHotel.IdURW) && InterfacciamentoTV != null && InterfacciamentoTV.swTiger != true) provider.PreCheckin(PrenotazioneCorrente.Id, ListaCamereArrivo);
            else
            {
                // The operators group as (InterfacciamentoTV set and bridator IdURW set) or
                // DatiGeneraliHotel.IdURW set, so a hotel-level URW id sends to URW even when
                // InterfacciamentoTV is null. URW is tried first, then Hoau, then Tiger; only one
                // of them is used.
                if (InterfacciamentoTV != null && !string.IsNullOrEmpty(InterfacciamentoTV.IdURW) || !string.IsNullOrEmpty(DatiGeneraliHotel.IdURW)) PreCheckinURW(prenotazionecorrente.Id, ListaCamereArrivo);
                else if (InterfacciamentoTV != null && InterfacciamentoTV.authTokenHoau != null) PreCheckinHoau(prenotazionecorrente.Id, ListaCamereArrivo);
                else if (InterfacciamentoTV?.swTiger == true) PreCheckinTiger(prenotazionecorrente.Id, ListaCamereArrivo);
            }
            sw = AbilitaServiziScansione();
            // These four license codes never send to the scanning service, whatever
            // AbilitaServiziScansione returns.
            if (InfoGlobali.LicenzaUso == "990" || InfoGlobali.LicenzaUso == "268" || InfoGlobali.LicenzaUso == "1062" || InfoGlobali.LicenzaUso == "787") sw = false;
            foreach (Prenotazionirisorse k in ListaCamereArrivo)
            {
                // CameraCorrente is set to each room in turn, so after the loop it refers to the
                // last room.
                CameraCorrente = k;
                provider.EntrataOspiti(CameraCorrente);
                // The booking status is checked again after each room's entry.
                provider.CheckStato(PrenotazioneCorrente);
                // A PassportScan upload needs all three: scanning enabled, the room's own flag and
                // swPassportscan.
                if (sw && k.SendPassportScan)
                {
                    if (swPassportscan)
                    {
                        ElencoPassportScan p = new ElencoPassportScan();
                        p.IdPrenotazione = PrenotazioneCorrente.Id;
                        p.Selezionata = false;
                        p.IdRisorsa = k.IdRisorsa;
                        p.Descrizione = k.CodiceRisorsa;
                        // The total counts assigned plus unassigned guests, for example 2 + 1
                        // gives 3.
                        p.TotaleOspiti = k.OspitiAssegnati + k.OspitiDaAssegnare;
                        // Components are created and then reloaded, so the room's list is replaced
                        // with the one the scanner expects before it is sent.
                        provider.CreaComponenti(k.Id);
                        k.ListaComponenti = provider.GetComponentiPassportScan(k.Id);
                        // A login is made for each room before sending. If the login fails, that
                        // room is skipped without a message.
                        if (LoginPassportScan())
                        {
                            if (!SendDataToPassportScan(p, k)) MessageBox.Show("Errore sincronizzazione con PassportScan");
                        }
                    }
                }
            }
            if (swModuloAttivoRO) InviaDatiRO(ListaCamereArrivo, PrenotazioneCorrente.Id);
            // When opened from outside, the main window is refreshed and the Arrivi page closed.
            // Otherwise the page is left and the booking list reloaded.
            if (swesterno)
            {
                Main.MainWindow.RefreshPages();
                InfoGlobali.ChiudiPagina("Arrivi");
            }
            else
            {
                InfoPage.EsciPage(ListaUC);
                GetPrenotazioni();
            }
        }

        internal void GestioneSchedeArrivo()
        {
            // The privacy list is loaded before the page is shown, so the page opens with current
            // data.
            GetPrenotazioniPrivacy();
            InfoPage.VediPage<UCArriviSchede>(ListaUC, this);
        }

        internal void SelezionaSchedeTutto(bool selezione)
        {
            // Sets the selection flag on every form in the privacy list.
            foreach (var p in ListaPrenotazioniPrivacy)
            {
                p.swSelezionato = selezione;
            }
        }

        internal void ArriviStampa()
        {
            // The dialog receives this view model and blocks until it is closed.
            WPFArriviStampa dialog = new WPFArriviStampa(this);
            dialog.ShowDialog();
        }

        internal void StampaArrivi()
        {
            // Calls the full overload with an empty string, zero and false.
            StampaArrivi(string.Empty, 0, false);
        }
    }
}
