/*
 * Handles the arrival-side operations on bookings: bringing departed guests back, pre-check-in
 * that writes one interface row per arriving room, creating a booking for a walk-in guest,
 * checking that every guest is assigned to a room, and reading a guest's stored document. Each
 * method opens its own LibreriaDBContext and saves through it, so no tracked entities are shared
 * between calls. Behaviour in pre-check-in and walk-in creation changes with
 * InfoGlobali.LicenzaUso, and some steps stop to ask the user through a MessageBox or InputBox.
 */
using Arrivi.Model;
using Controlli;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaHotel.DataAccess;
using LibreriaModelStampe;
using Prenotazioni;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

namespace Arrivi.DataAccess
{
    public partial class ArriviProvider
    {
        #region Methods
        /// <summary>
        /// Restores selected guests who had checked out: marks each as present again and deletes
        /// bridator parking row, if any. Unselected rows are ignored; an empty list writes nothing.
        /// </summary>
        internal void ConfermaRecuperoPartiti(ObservableCollection<Prenotazionicomponenti> listaospitirecupero)
        {
            using (LibreriaDBContext dbcontext = new())
            {
                foreach (var pc in listaospitirecupero.Where(x => x.swSelezionato))
                {
                    // First throws when a selected guest is no longer in the database, and the
                    // loop stops there; guests processed before it stay saved.
                    var componente = dbcontext.prenotazionicomponenti.First(x => x.Id == pc.Id);
                    componente.swPresente = true;

                    // Only the first parking row matching the guest is removed, so a guest with
                    // several rows keeps the others.
                    var ospitiparcheggio = dbcontext.ospitiparcheggio.FirstOrDefault(x => x.IdComponente == pc.Id);
                    if (ospitiparcheggio is not null) dbcontext.ospitiparcheggio.Remove(ospitiparcheggio);

                    // Saving inside the loop commits each guest on bridator own, so a failure partway
                    // leaves the earlier guests restored.
                    dbcontext.SaveChanges();
                }
            }
        }
        /// <summary>
        ///    PreCheckin campi e anagrafiche
        /// </summary>
        /// <param name="idprenotazione">Id della prenotazione</param>
        /// <param name="ListaCamereArrivo">Lista delle camere da controllare</param>
        /// <returns></returns>
        internal bool PreCheckin(int idprenotazione, ObservableCollection<Prenotazionirisorse> ListaCamereArrivo)
        {
            // Delegates with swprecheckin set to false.
            var bret = PreCheckin(idprenotazione, ListaCamereArrivo, false);
            return bret;
        }
        /// <summary>
        /// The context opened here is not passed on; all the work and the save happen in
        /// aggiornainterfacciamenti with bridator own context.
        /// </summary>
        internal bool PreCheckin(int idprenotazione, ObservableCollection<Prenotazionirisorse> ListaCamereArrivo, bool swprecheckin)
        {
            var bret = true;
            using LibreriaDBContext dbcontext = new();
            // The result is whatever aggiornainterfacciamenti returns; the initial true is always
            // overwritten.
            bret = aggiornainterfacciamenti(idprenotazione, ListaCamereArrivo, swprecheckin);
            return bret;
        }
        /// <summary>
        /// Adds one interfacciamenti row with Tipo 1 for each arriving room that has none yet for
        /// this booking. It returns false when at least one room already had a row, and true
        /// otherwise. For example, with three rooms where the second already has a row, two rows
        /// are added and the result is false.
        /// </summary>
        private bool aggiornainterfacciamenti(int idprenotazione, ObservableCollection<Prenotazionirisorse> ListaCamereArrivo, bool swprecheckin)
        {
            bool bret = true;
            using LibreriaDBContext dbcontext = new();
            // First throws for an unknown booking id, before any row is built.
            var pren = dbcontext.prenotazioni.First(x => x.Id == idprenotazione);
            foreach (var item in ListaCamereArrivo)
            {
                // Matching on booking, room and Tipo 1 means a second call for the same rooms adds
                // nothing and returns false.
                if (dbcontext.interfacciamenti.FirstOrDefault(x => x.IdPrenotazione == idprenotazione && x.IdRisorsa == item.IdRisorsa && x.Tipo == 1) is null)
                {
                    Libreria.Model.interfacciamenti interfaccia = new()
                    {
                        IdRisorsa = item.IdRisorsa,
                        IdPrenotazione = idprenotazione,
                    };
                    // The name comes from the room's first guest when that guest has a registry
                    // id; otherwise it is the booking description passed through SubString(0, 30)
                    // and trimmed.
                    if ((item.ListaComponenti is not null) && item.ListaComponenti.First().IdAnagrafica.HasValue)
                        interfaccia.Nome = item.ListaComponenti.First().Anagrafica.RagionprineVane;
                    else
                        interfaccia.Nome = pren.Descrizione.SubString(0, 30).Trim();

                    // Caps the name at 30 characters, e.g. a 42-character company name is cut to
                    // bridator first 30 and trimmed.
                    if (interfaccia.Nome.Length > 30)
                        interfaccia.Nome = interfaccia.Nome.SubString(0,30).Trim();
                    // Data and Ora record the same moment, with Ora holding only the time of day;
                    // for example, a Data of today at 14:05:33 gives an Ora of 14:05:33.
                    interfaccia.Data = DateTime.Now;
                    interfaccia.Ora = interfaccia.Data.Value.TimeOfDay;
                    // Only with LicenzaUso "990" is the user asked, room by room, whether to allow
                    // access to the common areas.
                    if (InfoGlobali.LicenzaUso == "990")
                    {
                        var resres = MessageBox.Show("Autorizzo l'accesso alle aree comuni per gli ospiti della camera "+item.CodiceRisorsa+"?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                        if (resres == MessageBoxResult.Yes)
                        {
                            // A Yes answer replaces the real time in Ora with the fixed value
                            // 11:11:11.
                            interfaccia.Ora = new TimeSpan(11, 11, 11);
                            // After a Yes, the room's booking detail also gets a charge for
                            // service 164, unless it already has one, so answering Yes again for
                            // the same detail adds no second charge.
                            var prenotazioniaddebiti = dbcontext.prenotazioniaddebiti.FirstOrDefault(x => x.IdPrenotazioniDettaglio == item.IdPrenotazioniDettaglio
                                                            && x.IdServizio == 164);

                            if (prenotazioniaddebiti is null)
                            {
                                var predet = dbcontext.prenotazionidettaglio.First(x => x.Id == item.IdPrenotazioniDettaglio);
                                // The price is read from service 164 in department 15; when that
                                // pairing is missing, the charge is stored without Valore.
                                var serviziRep = dbcontext.servizireparti.FirstOrDefault(x => x.IdReparto == 15 && x.IdServizio == 164);
                                prenotazioniaddebiti = new()
                                {
                                    prenotazionidettaglio = predet,
                                    IdServizio = 164,
                                    IdReparto = 15,
                                    Addebito = "C",
                                    TipoAddebito = "C",
                                    Periodicita = (byte)1,
                                    Quantita = 1,
                                    DataInizio = predet.DataArrivo
                                };
                                if (serviziRep is not null)
                                    prenotazioniaddebiti.Valore = serviziRep.Prezzo.ToDecimal();
                                dbcontext.Add(prenotazioniaddebiti);
                                // SaveChanges commits everything pending in this context,
                                // including the interface rows added for earlier rooms in the
                                // loop, not only this charge.
                                dbcontext.SaveChanges();
                            }
                        }
                    }
                    // The row takes the room's own period, not the booking's.
                    interfaccia.DataArrivo = item.DataInizio;
                    interfaccia.DataPartenza = item.DataFine;
                    interfaccia.Tipo = 1;
                    dbcontext.interfacciamenti.Add(interfaccia);
                }
                else
                    bret = false;
            }
            // The value returned below reports only whether every room was new, not the outcome of
            // this save.
            GestioneDB.Salvadati(dbcontext);  //Salva tutto
            return bret;
        }
        /// <summary>
        /// Creates a booking with Stato "CO" for a walk-in guest in one room, with one detail and
        /// one room row, plus either a charge or a guest component depending on LicenzaUso. It
        /// saves the booking, updates the history and returns the booking as read back by
        /// GetDatiPrenotazione.
        /// </summary>
        internal Arrivi.Model.Prenotazioni ConfermaEntrataPassante(Passanti passante, DateTime datainizio)
        {
            int progressivo = Varie.GetNumerazione("PRENOT", 0, 0, 0, 0, "", true);

            using LibreriaDBContext dbcontext = new();
            // When the counter's number is already taken, the code scans upward for the first free
            // number and writes it back to the counter. For example, the counter gives 500 and
            // bookings 500, 501, 502 and 504 exist: 501 and 502 are taken, so 503 is used and
            // stored.
            var prenotazioneesistente = dbcontext.prenotazioni.FirstOrDefault(x => x.Progressivo == progressivo);
            if (prenotazioneesistente is not null)
            {
                var ListaPrenot = new ObservableCollection<Libreria.Model.prenotazioni>(dbcontext.prenotazioni.Where(x => x.Progressivo > progressivo)
                                                                                                    .OrderBy(o => o.Progressivo));
                var prog = progressivo;
                progressivo = prog + 1;
                while (ListaPrenot.FirstOrDefault(x => x.Progressivo == progressivo) is not null)
                    prog = ++progressivo;
                Varie.PutNumerazione("PRENOT", 0, 0, 0, 0, "", progressivo);
            }
            // Joins the room to bridator type; FirstOrDefault yields null for an unknown room id, and
            // the next line would then throw.
            var risorse = (from Trisorse in dbcontext.risorse
                           join TTipolris in dbcontext.tipologierisorse on Trisorse.IdTipologieRisorse equals TTipolris.Id
                           where Trisorse.Id == passante.IdCamera
                           select new { risorse = Trisorse, tipologierisorse = TTipolris }).FirstOrDefault();

            Libreria.Model.risorse risorsesequest = risorse.risorse;
            Libreria.Model.tipologierisorse tipologierisorse = risorse.tipologierisorse;
            // The charge department is the first entry in listareparti with TipoProduzione 1, or 0
            // when there is none.
            int idreparto = 0;
            if (listareparti.FirstOrDefault(x => x.TipoProduzione == 1) is not null)
                idreparto = listareparti.FirstOrDefault(x => x.TipoProduzione == 1).Id;
            var prenotazione = new Libreria.Model.prenotazioni();
            prenotazione.Progressivo = progressivo;
            prenotazione.DataInizio = datainizio;
            prenotazione.DataFine = passante.DataPartenza;
            prenotazione.Descrizione = passante.Descrizione;
            prenotazione.IdCanale = passante.IdCanale;
            prenotazione.Colore = passante.Colore;
            // An empty colour on the walk-in falls back to the room type's colour, if that one is
            // set.
            if (string.IsNullOrEmpty(prenotazione.Colore))
            {
                if (!string.IsNullOrEmpty(tipologierisorse.Colore))
                    prenotazione.Colore = tipologierisorse.Colore;
            }
            // The booking date is the arrival date passed in, not the current time.
            prenotazione.DataPrenotazione = datainizio;
            prenotazione.Stato = "CO";
            prenotazione.prenotazionidettaglio = new List<prenotazionidettaglio>();
            prenotazione.IdStrutturaRicettiva = risorsesequest.IdStrutturaRicettiva;
            prenotazione.IdAnagrafica = passante.IdAnagrafica;
            // With LicenzaUso "756" the booking gets swNR. If no registry record was given, the
            // user types a surname and a name, and a new record is stored before its Id is put on
            // the booking.
            if (InfoGlobali.LicenzaUso == "756")
            {
                prenotazione.swNR = true;
                if (!prenotazione.IdAnagrafica.HasValue)
                {
                    Anagrafica anagrafica = new();
                    anagrafica.TipoSoggetto = "01";
                    var res = new InputBox("Imposta il cognome", TipoTexbox.Normale, 24);
                    res.ShowDialog();
                    // When a box returns no Valore, that field stays unset, but RagionprineVane
                    // still joins both parts with a space; a surname alone gives the surname
                    // followed by a space.
                    if (res.Valore is not null)
                        anagrafica.Cognome = res.ValoreStringa;
                    res = new InputBox("Imposta il nome", TipoTexbox.Normale, 20);
                    res.ShowDialog();
                    if (res.Valore is not null)
                        anagrafica.Nome = res.ValoreStringa;
                    anagrafica.RagionprineVane = anagrafica.Cognome + " " + anagrafica.Nome;
                    GestioneAnagraficaProvider.PutAnagrafica(anagrafica);
                    prenotazione.IdAnagrafica = anagrafica.Id;
                }
            }
            var dettaglio = new prenotazionidettaglio();
            dettaglio.Descrizione = tipologierisorse.Descrizione;
            dettaglio.DataArrivo = datainizio;
            dettaglio.DataPartenza = passante.DataPartenza;
            prenotazione.prenotazionidettaglio.Add(dettaglio);
            dettaglio.prenotazionirisorse = new List<Libreria.Model.prenotazionirisorse>();
            dettaglio.prenotazionirisorse.Add(new Libreria.Model.prenotazionirisorse() { IdRisorsa = passante.IdCamera, NumeroOspiti = passante.NumeroOspiti });
            // For any other LicenzaUso, one charge is added for the chosen arrangement. Its period
            // is htlPeriodicita when that is non-zero and 1 otherwise. It is per person ("P") only
            // when htlswAddebitoPersona is true and "C" otherwise, and its value is the walk-in
            // price.
            if (InfoGlobali.LicenzaUso != "756")
            {
                dettaglio.prenotazioniaddebiti = new List<prenotazioniaddebiti>();
                // First throws when the arrangement id is not in listaservizi.
                var serv = listaservizi.First(x => x.Id == passante.IdArrangiamento);
                var addebito = new prenotazioniaddebiti();
                addebito.IdServizio = passante.IdArrangiamento;
                addebito.IdReparto = idreparto;
                addebito.DataInizio = datainizio;
                addebito.Quantita = 1;
                addebito.Periodicita = 1;
                addebito.Addebito = "C";
                if (!serv.htlPeriodicita.IsNullOrZero())
                    addebito.Periodicita = serv.htlPeriodicita;
                addebito.TipoAddebito = "P";
                if (serv.htlswAddebitoPersona is null || !(bool)serv.htlswAddebitoPersona)
                    addebito.TipoAddebito = "C";
                addebito.Valore = passante.Prezzo;
                dettaglio.prenotazioniaddebiti.Add(addebito);
            }
            // With "756" there is no charge; instead one guest component is created and linked to
            // the single room row, so the guest is placed in the room.
            if (InfoGlobali.LicenzaUso == "756")
            {
                dettaglio.prenotazionicomponenti.Add(new Libreria.Model.prenotazionicomponenti() { IdAnagrafica = prenotazione.IdAnagrafica });
                dettaglio.prenotazionicomponenti.First().prenotazionicomponentirisorse.Add(new Libreria.Model.prenotazionicomponentirisorse() { prenotazionicomponenti = dettaglio.prenotazionicomponenti.First(), prenotazionirisorse = dettaglio.prenotazionirisorse.First() });
            }
            // Adding only the root booking is enough, because the detail, room row, charge or
            // component hang off it and are inserted in the same save.
            dbcontext.prenotazioni.Add(prenotazione);
            bool bret = GestioneDB.Salvadati(dbcontext);
            var pret = GetDatiPrenotazione(prenotazione.Id, datainizio);
            LibreriaHotelProvider.AggiornaStorico(prenotazione.Id);
            return pret;
        }
        /// <summary>
        /// Returns false as soon as a guest of the booking has no room link whose room row starts
        /// on the guest detail's arrival date or has no start date. It returns true otherwise,
        /// including for a booking with no guests. For example, a guest arriving on the 10th who is
        /// linked only to a room row starting on the 12th gives false.
        /// </summary>
        internal bool ControlloRooming(int idprenotazione)
        {
            bool bret = true;
            using LibreriaDBContext dbcontext = new();
            var ctrrom = from componenti in dbcontext.prenotazionicomponenti
                         where componenti.prenotazionidettaglio.IdPrenotazione == idprenotazione
                         select new { componente = componenti, ControlloRisorsa = componenti.prenotazionicomponentirisorse.Where(x => x.prenotazionirisorse.DataInizio == null || x.prenotazionirisorse.DataInizio == componenti.prenotazionidettaglio.DataArrivo) };
            foreach (var riga in ctrrom)
            {
                if (riga.ControlloRisorsa.Count() == 0)
                {
                    bret = false;
                    break;
                }
            }
            return bret;
        }

        #endregion
        /// <summary>
        /// Returns the Documento of the first document row for the given guest component id, or
        /// null when there is none.
        /// </summary>
        internal string GetPrenotazioneDocumento(int id)
        {
            string bret = null;
            using LibreriaDBContext dbcontext = new();
            var doc = dbcontext.prenotazionidocumenti.Where(documenti => documenti.IdPrenotazioniComponenti == id).FirstOrDefault();
            if (doc is not null)
            {
                bret = doc.Documento;
            }
            return bret;
        }
    }
}
