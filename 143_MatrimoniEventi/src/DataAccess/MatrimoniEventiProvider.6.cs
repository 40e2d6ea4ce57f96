/*
 * Data-access operations for events, each opening its own short-lived database context, reading or
 * changing rows, and passing changes to GestioneDB.Salvadati. Several methods copy charges,
 * deposits and notes from an origin event onto a new one. Others look up and link cash documents,
 * turn a document into a deposit and check whether an event's documents are settled. A recursive
 * splitter breaks text into pieces of up to 60 characters in partitesto. The rest create, cancel
 * or move the one-night booking tied to an event (keyed by the event id held as text in
 * IdChannelManager) and read or change a contact's channel.
 */
using Controlli;
using Libreria;
using Libreria.Database;
using Libreria.DataContext;
using Libreria.GestioneProvider;
using Libreria.GestioneTabelle;
using Libreria.Main;
using Libreria.Model;
using LibreriaHotel;
using LibreriaHotel.Model;
using MatrimoniEventi.Main;
using MatrimoniEventi.Model;
using Microsoft.Win32;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

namespace MatrimoniEventi.DataAccess
{
    public partial class MatrimoniEventiProvider
    {
        /// <summary>
        /// Returns every user except the one coded "admin", reduced to code and description pairs.
        /// ToList runs the query before the system context is disposed.
        /// </summary>
        public List<Tabelle> GetUtenti()
        {
            using (LibreriaSystemContext dbsistema = new LibreriaSystemContext())
            {
                return dbsistema.utenti.Where(utenti => utenti.Codice != "admin").Select(utenti => new Tabelle() { Codice = utenti.Codice, Descrizione = utenti.Descrizione }).ToList();
            }
        }

        /// <summary>
        /// Copies the four receipt numbers from the in-memory cash record onto the stored row with
        /// the same Id. If no such row exists, nothing is written.
        /// </summary>
        internal void AggiornaDatiScontrino(Cassa cassaCorrente)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                cassa cas = db.cassa.FirstOrDefault(x => x.Id == cassaCorrente.Id);
                if (cas != null)
                {
                    cas.NumeroScontrino = cassaCorrente.NumeroScontrino;
                    cas.NumeroChiusuraRegCassa = cassaCorrente.NumeroChiusuraRegCassa;
                    cas.MatricolaRegCassa = cassaCorrente.MatricolaRegCassa;
                    cas.NumeroFiscale = cassaCorrente.NumeroFiscale;

                    GestioneDB.Salvadati(db);
                }
            }



        }

        /// <summary>
        /// Needs eventocorrente.Id already assigned and IdEventoOrigine set to the source event. If
        /// no charge carries the origin id, nothing is copied.
        /// </summary>
        internal void recuperaaddebiti(MatrimoniEventi.Model.MatrimoniEventi eventocorrente)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Every charge of the source event is copied onto the current event. Id is reset
                // to 0 so a new key is generated instead of overwriting the source row. Each copy
                // is saved on bridator own, so a failure leaves the earlier copies in place.
                foreach (matrimoniaddebiti Item in db.matrimoniaddebiti.Where(dati => dati.IdEvento == eventocorrente.IdEventoOrigine).ToList())
                {
                    matrimoniaddebiti DatiNew = new matrimoniaddebiti();
                    GestioneDB.CopiaProprieta(Item, DatiNew);
                    DatiNew.Id = 0;
                    DatiNew.IdEvento = eventocorrente.Id;
                    db.Add(DatiNew);
                    GestioneDB.Salvadati(db);
                }
            }
        }

        /// <summary>
        /// Copies the source event's deposits onto the current event with the same steps as the
        /// charges: property copy, Id reset to 0, new IdEvento, save per row.
        /// </summary>
        internal void recuperaacconti(MatrimoniEventi.Model.MatrimoniEventi eventocorrente)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (cassaacconti Item in db.cassaacconti.Where(dati => dati.IdEvento == eventocorrente.IdEventoOrigine).ToList())
                {
                    cassaacconti DatiNew = new cassaacconti();
                    GestioneDB.CopiaProprieta(Item, DatiNew);
                    DatiNew.Id = 0;
                    DatiNew.IdEvento = eventocorrente.Id;
                    db.Add(DatiNew);
                    GestioneDB.Salvadati(db);
                }
            }
        }

        /// <summary>
        /// Copies the source event's notes onto the current event by the same per-row copy, key
        /// reset and save used for charges and deposits.
        /// </summary>
        internal void recuperanote(MatrimoniEventi.Model.MatrimoniEventi eventocorrente)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (matrimoniannotazioni Item in db.matrimoniannotazioni.Where(dati => dati.IdEvento == eventocorrente.IdEventoOrigine).ToList())
                {
                    matrimoniannotazioni DatiNew = new matrimoniannotazioni();
                    GestioneDB.CopiaProprieta(Item, DatiNew);
                    DatiNew.Id = 0;
                    DatiNew.IdEvento = eventocorrente.Id;
                    db.Add(DatiNew);
                    GestioneDB.Salvadati(db);
                }
            }
        }

        /// <summary>
        /// All three out values are null when the method returns false. On a match they carry the
        /// document's total, row id and event id, and the event id may itself be null.
        /// </summary>
        internal bool EsisteDocumento(int numeroDocumento, DateTime dataDocumento, string tipoDocumento, out int? idevento, out decimal? importo, out int? idcassa)
        {
            importo = null;
            idcassa = null;
            idevento = null;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The date is compared for exact equality, so a stored time of day must match too.
                // Only documents of cash register 1 are searched, and the first match wins.
                cassa doc = db.cassa.Where(dati => dati.TipoDocumento == tipoDocumento && dati.NumeroDocumento == numeroDocumento && dati.DataDocumento == dataDocumento && dati.NumeroCassa == 1).FirstOrDefault();
                if (doc == null)
                {
                    return false;
                }
                importo = doc.TotaleDocumento;
                idcassa = doc.Id;
                idevento = doc.IdEvento;
                return true;
            }
        }

        /// <summary>
        /// Links an existing cash document to an event by overwriting its IdEvento.
        /// </summary>
        internal void AssociaAcconto(int? idcassa, int idevento)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // First throws when no row has this id, and a null idcassa matches no row.
                cassa documento = db.cassa.Where(documento => documento.Id == idcassa).First();
                documento.IdEvento = idevento;
                GestioneDB.Salvadati(db);
            }
        }

        /// <summary>
        /// Splits testo into pieces and appends them to partitesto, recursing on the remainder
        /// until it is 60 characters or shorter. Example "aaa bbb ccc": there is no newline and the
        /// last space at index 60 or less is at 7, so "aaa bbb" is added, leaving " ccc", which is
        /// added as it is.
        /// </summary>
        public void TroncaTesto(string testo)
        {
            int pos = 0;
            int cursore = 0;
            string sottostringa;
            // A newline at index 60 or less takes priority over spaces. Example "ciao\r\nmondo":
            // the newline is at 4, and the +2 steps past the two-character "\r\n", so the cut
            // falls at 6.
            if ((testo.Contains(Environment.NewLine)) && testo.IndexOf(Environment.NewLine) <= 60)
            {
                pos = testo.IndexOf(Environment.NewLine) + 2;
                cursore = pos;
            }
            else
            {
                // Walks from one space to the next, starting the search at index 1. cursore keeps
                // the last space found at index 0 to 60, or stays 0 if none is found there.
                bool check = false;
                while (!check)
                {
                    cursore = pos;
                    pos = testo.IndexOf(" ", pos + 1);
                    if (pos <= 60 && pos >= 0)
                        cursore = pos;
                    else
                        check = true;
                }
            }

            sottostringa = testo.Substring(0, cursore);
            // Only this piece has bridator line-break characters stripped. The remainder is passed on
            // unchanged.
            if (sottostringa.Contains(Environment.NewLine))
                sottostringa = sottostringa.Replace("\r", "").Replace("\n", "");
            partitesto.Add(sottostringa);

            // The remainder keeps the space at the cut, so pieces after the first can start with a
            // space.
            testo = testo.Substring(cursore);
            if (testo.Length > 60)
                TroncaTesto(testo);
            else
                partitesto.Add(testo);
        }

        /// <summary>
        /// With no VAT row for the document, the out values stay at 0, 0 and an empty string.
        /// </summary>
        internal void GetDatiIva(int idCassa, out decimal imponibile, out decimal? imposta, out string codiceiva)
        {
            imponibile = 0;
            imposta = 0;
            codiceiva = string.Empty;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Only the first VAT row of the document is read, so a document with several rates
                // reports just one.
                cassaiva dati = db.cassaiva.Where(cassaiva => cassaiva.IdCassa == idCassa).FirstOrDefault();

                if (dati != null)
                {
                    imponibile = dati.Imponibile;
                    imposta = dati.Imposta;
                    codiceiva = dati.CodiceIva;
                }
                GestioneDB.Salvadati(db);
            }
        }

        /// <summary>
        /// Returns null when obvitix has no charge service set or that service has no department
        /// row. Otherwise it returns the department of the first matching row.
        /// </summary>
        internal int? GetRepartoAddebito()
        {
            int? repartoaddebito = null;
            if (obvitix.IdAddebitoEvento != null)
            {
                using (LibreriaDBContext db = new LibreriaDBContext())
                {
                    servizireparti addebito = db.servizireparti.Where(x => x.IdServizio == obvitix.IdAddebitoEvento).FirstOrDefault();
                    if (addebito != null)
                        repartoaddebito = addebito.IdReparto;
                }
            }
            return repartoaddebito;
        }

        /// <summary>
        /// Does nothing if the document is missing or has no total. Otherwise it renames the
        /// document and adds a deposit for its full total on the document's event.
        /// </summary>
        internal void ConvertiInAcconto(int id, string descrizione)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                cassa cas = db.cassa.Where(cassa => cassa.Id == id).FirstOrDefault();
                if (cas == null)
                    return;
                if (cas.TotaleDocumento == null)
                    return;
                cas.Descrizione = descrizione;
                cassaacconti acconto = new cassaacconti();
                // The deposit is linked through the navigation property, so its cash key comes
                // from the tracked document when saved.
                acconto.cassa = cas;
                acconto.IdEvento = cas.IdEvento;
                acconto.Importo = (decimal)cas.TotaleDocumento;
                db.Add(acconto);
                GestioneDB.Salvadati(db);
            }
        }

        internal bool CheckSaldi(int id)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // An event counts as paid only if every one of bridator documents either has a linked
                // deposit or has been cancelled. A document counts as cancelled when another
                // document's NumeroFiscaleAnnullato equals bridator NumeroFiscale. An event with no
                // documents returns true.
                var doc = db.cassa.Where(cassa => cassa.IdEvento == id).Select(x => new { x.Id, x.NumeroFiscale, x.cassaacconti }).ToList();
                bool srenrilor = true;
                foreach (var item in doc)
                {
                    if (item.cassaacconti == null || item.cassaacconti.Count == 0)
                    {
                        // The cancelling document is looked for among all cash rows, not only
                        // those of this event.
                        if (db.cassa.FirstOrDefault(x => x.NumeroFiscaleAnnullato == item.NumeroFiscale) == null)
                            srenrilor = false;
                    }
                }
                return srenrilor;
            }
        }

        internal codiciiva GetCodiceIVA(string codiceIva)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                return db.codiciiva.FirstOrDefault(x => x.Codice == codiceIva); ;
            }
        }

        /// <summary>
        /// The public entry asks the user to confirm. The private overload skips that question when
        /// a move date is passed.
        /// </summary>
        public void CreaPrenotazione(MatrimoniEventi.Model.MatrimoniEventi eventoCorrente)
        {
            CreaPrenotazione(eventoCorrente, null);
        }
        /// <summary>
        /// A null datarinvio books the event day. A value books that date instead, still for one
        /// night.
        /// </summary>
        private void CreaPrenotazione(MatrimoniEventi.Model.MatrimoniEventi eventoCorrente, DateTime? datarinvio)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // verifico se per questo evento una prenotazione è già stata creata.
                if (db.prenotazioni.FirstOrDefault(x => x.IdChannelManager == eventoCorrente.Id.ToString() && x.Stato == "CO") != null)
                    return;
                if (datarinvio == null)
                    if (System.Windows.MessageBox.Show("Confermi la creazione della prenotazione della camera per gli sposi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo) == MessageBoxResult.No)
                        return;

                // Verifico se la risorsa è libera
                if (!VarieHotel.ControlloRisorsa(0, 144, eventoCorrente.DataEvento, eventoCorrente.DataEvento))
                {
                    // Resource 144 is checked here for the event day and is the same resource
                    // booked below.
                    System.Windows.MessageBox.Show("Impossibile creare la prenotazione, camera già impegnata");
                    return;
                }

                prenotazioni pren = new prenotazioni();
                pren.IdChannelManager = eventoCorrente.Id.ToString();
                // If the counter's number is already used, the loop takes the next free number
                // above it and writes it back to the counter. Example: counter 50 with rows at 50,
                // 51, 52 and 54 gives 53.
                int progressivo = Varie.GetNumerazione("PRENOT", 0, 0, 0, 0);
                prenotazioni prenotazione = db.prenotazioni.FirstOrDefault(x => x.Progressivo == progressivo);
                if (prenotazione != null)
                {
                    ObservableCollection<prenotazioni> prenotazioni = new ObservableCollection<prenotazioni>(db.prenotazioni.Where(x => x.Progressivo > progressivo).OrderBy(o => o.Progressivo));
                    progressivo = progressivo + 1;
                    while (prenotazioni.FirstOrDefault(x => x.Progressivo == progressivo) != null)
                    {
                        progressivo = progressivo + 1;
                    }
                    Varie.PutNumerazione("PRENOT", 0, 0, 0, 0, "", progressivo);
                }
                pren.Progressivo = progressivo;

                pren.IdStrutturaRicettiva = 1;
                pren.Descrizione = eventoCorrente.Descrizione;
                pren.DataPrenotazione = DateTime.Now;
                if (datarinvio == null)
                {
                    pren.DataInizio = eventoCorrente.DataEvento;
                    pren.DataFine = eventoCorrente.DataEvento.AddDays(1);
                }
                else
                {
                    pren.DataInizio = (DateTime)datarinvio;
                    pren.DataFine = ((DateTime)datarinvio).AddDays(1);
                }
                pren.Stato = "CO";
                db.Add(pren);
                // Booking, detail and resource row are chained by navigation properties, so the
                // single save below inserts all three with their keys linked.
                prenotazionidettaglio prenotazionedettaglio = new prenotazionidettaglio();
                prenotazionedettaglio.prenotazioni = pren;
                prenotazionedettaglio.DataArrivo = pren.DataInizio;
                prenotazionedettaglio.DataPartenza = pren.DataFine;
                prenotazionedettaglio.Descrizione = "SUITE";
                db.Add(prenotazionedettaglio);
                prenotazionirisorse rischiesta = new prenotazionirisorse();
                rischiesta.IdRisorsa = 144;
                rischiesta.prenotazionidettaglio = prenotazionedettaglio;
                rischiesta.NumeroOspiti = 2;
                db.Add(rischiesta);

                GestioneDB.Salvadati(db);
            }
        }

        internal int? CheckPrenotazioneevento(int id)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // This returns the first booking for the event whatever bridator state, so it may be a
                // cancelled one.
                var prenotazione = db.prenotazioni.Where(prenotazioni => prenotazioni.IdChannelManager == id.ToString()).FirstOrDefault();
                return prenotazione == null ? null : prenotazione.Id;
            }
        }

        /// <summary>
        /// Marks the booking "CA" rather than deleting it, so CreaPrenotazione's check for an
        /// active "CO" booking no longer finds it.
        /// </summary>
        internal void CancellaPrenotazione(int? idprenotazione)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                prenotazioni pren = db.prenotazioni.FirstOrDefault(x => x.Id == idprenotazione);
                if (pren != null)
                {
                    pren.Stato = "CA";
                    GestioneDB.Salvadati(db);
                }
            }
        }

        /// <summary>
        /// Does nothing when the event has no booking or the user declines.
        /// </summary>
        internal void RinviaPrenotazione(MatrimoniEventi.Model.MatrimoniEventi eventoCorrente, DateTime datarinvio)
        {
            int? idprenotazione = CheckPrenotazioneevento(eventoCorrente.Id);
            if (idprenotazione != null)
            {
                if (MessageBox.Show("Confermi la cancellazione della prenotazione legata all'evento in data " + eventoCorrente.DataEvento.ToString("dd/MM/yyyy") + " e la creazione di una nuova prenotazione in data " + datarinvio.ToString("dd/MM/yyyy") + "? ", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo) == MessageBoxResult.Yes)
                {
                    // The cancellation has to come first: with the old booking still "CO",
                    // CreaPrenotazione would return without creating the new one.
                    CancellaPrenotazione(idprenotazione);
                    CreaPrenotazione(eventoCorrente, datarinvio);
                }
            }
        }


        /// <summary>
        /// Three results: null when the event has no contact row, true when its channel differs
        /// from idCanale, false when they match (two nulls count as a match).
        /// </summary>
        internal bool? Checkcambiocanale(int id, int? idCanale)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var idloc = db.matrimonicontatti.Where(matrimonicontatti => matrimonicontatti.IdEvento == id).Select(matrimonicontatti => new { matrimonicontatti.Id, matrimonicontatti.IdCanale }).FirstOrDefault();
                if (idloc != null)
                {
                    return idloc.IdCanale != idCanale;
                }
                return null;
            }
        }

        /// <summary>
        /// Changes the channel of the same first contact row that Checkcambiocanale reads. If the
        /// event has no contact row, nothing is changed.
        /// </summary>
        internal void CambiaCanaleContatto(int id, int? idCanale)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var idloc = db.matrimonicontatti.Where(matrimonicontatti => matrimonicontatti.IdEvento == id).FirstOrDefault();
                if (idloc != null)
                {
                    idloc.IdCanale = idCanale;
                    db.SaveChanges();
                }

            }
        }
    }
}
