/*
 * Handles bookings on the resource tableau: it checks whether a resource is free for a period,
 * lists channels, records a new booking and rebuilds a booking's charges. Each method opens its
 * own LibreriaDBContext and shares no state with the others. RegistraImpegno builds the whole
 * object graph and saves it with one SaveChanges call: reservation, stay, resource booking,
 * optional charge with its daily entries, and paying component. It then writes the generated Ids
 * back into the item it was given. AggiornaAddebiti takes the previous and new charge lists,
 * deletes the dropped charges and regenerates the daily entries.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Libreria;
using TableauRisorse.Model;
using System.Collections.ObjectModel;
using System.Data;
using Libreria.Model;
using System.Windows;
using System.Windows.Controls.Primitives;
using Microsoft.EntityFrameworkCore;
using Libreria.ViewModel;
using GestioneAnagrafica.Model;

namespace TableauRisorse.DataAccess
{
    public partial class TableauRisorseProvider
    {
        #region METODI

        /// <summary>
        /// Returns true when the resource can be booked at the charge point for itemCorrente's
        /// dates and hours. It only queries the database and writes nothing.
        /// </summary>
        internal bool ControlloDisponibilita(Prenotazionirisorse itemCorrente)
        {
            // The result starts as true, and the branches below only ever turn it to false. The
            // one exception is the check on the untimed path, which sets true or false.
            bool risultato = true;

            using (var db = new Libreria.DataContext.LibreriaDBContext())
            {
                // A booking overlaps when bridator start is on or before the new end and bridator end is on
                // or after the new start, so the bounds are inclusive: an existing 10–12 and a new
                // 12–14 share day 12. Bookings whose reservation has state "CA" never block.
                var datiquery = db.prenotazionirisorse.Where(Tpr => Tpr.IdRisorsa == itemCorrente.IdRisorsa && Tpr.IdPuntiAddebito == itemCorrente.IdPuntiAddebito &&
                            Tpr.DataInizio <= itemCorrente.DataFine && Tpr.DataFine >= itemCorrente.DataInizio && Tpr.prenotazionidettaglio.prenotazioni.Stato != "CA")
                    .Select(Tpr => new { prerisorsa = Tpr, dettaglio = Tpr.prenotazionidettaglio, prenotazione = Tpr.prenotazionidettaglio.prenotazioni, anagrafica = Tpr.prenotazionidettaglio.prenotazioni.anagrafica, camera = Tpr.prenotazionidettaglio.prenotazionirisorse.FirstOrDefault(x => x.risorse.tipologierisorse.Tipo == "C").risorse.Codice }).ToList();

                // When no booking overlaps the dates, the resource is free and the method returns
                // true.
                if(datiquery.Count() > 0)
                {
                    // An item without a start hour is a whole-day stay. It is accepted only when
                    // there is exactly one overlap, that overlap's stay holds a room code, and
                    // that stay departs on the new start day. For example, a room stay from 10 to
                    // 12 allows a new stay starting on 12, but not one starting on 11.
                    if (itemCorrente.OraInizio.IsNullOrZero())
                    {
                        // The camera value is the code of the first resource of type "C" on the
                        // overlapping stay. An empty code means that stay has no room.
                        if (datiquery.Count() == 1 && !string.IsNullOrEmpty(datiquery.First().camera) && datiquery.First().dettaglio.DataPartenza == itemCorrente.DataInizio.Value) risultato = true;
                        else risultato = false;
                    }
                    else
                    {
                        // A timed item is checked against every overlapping booking. Any overlap
                        // that is a whole-day booking (no start hour) blocks it at once.
                        foreach (var item in datiquery)
                        {
                            //se ha già una sosta viene segnalato
                            if (item.prerisorsa.OraInizio.IsNullOrZero()) { risultato = false; continue; }

                            //verifica se nelle date conincidenze coincide i'ora di arrivo in quel caso va bene l'ora di partenza non deve coincidere con quella di arrivo
                            for (DateTime giorno = item.prerisorsa.DataInizio.Value; giorno <= item.prerisorsa.DataFine.Value; giorno = giorno.AddDays(1))
                            {
                                //inserto non camere se ha l'ora di inizio
                                if (string.IsNullOrEmpty(item.camera) || item.dettaglio.DataPartenza != item.prerisorsa.DataFine.Value)
                                {
                                    if (item.prerisorsa.OraInizio.IsNullOrZero()) { risultato = false; }
                                    else
                                    {
                                        // This hour check runs only for overlaps with no room
                                        // code, or whose stay departure differs from the booking's
                                        // end date. The bounds are inclusive: an existing 19–21
                                        // conflicts with a new 21–23, because 19 <= 23 and 21 >=
                                        // 21.
                                        if ((item.prerisorsa.OraInizio <= itemCorrente.OraFine && item.prerisorsa.OraFine >= itemCorrente.OraInizio)) risultato = false;
                                    }
                                }
                            }
                        }
                    }
                }
            }

            // One conflict found anywhere in the loops is enough to return false.
            return risultato;
        }

        /// <summary>
        /// Returns only channels whose Tipo is "C". Each one is copied into a new Canali object, so
        /// the caller never receives the entity tracked by the context.
        /// </summary>
        internal ObservableCollection<Canali> GetCanali()
        {
            var risultato = new ObservableCollection<Canali>();

            using (var db = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (var item in db.canali.Where(x => x.Tipo == "C"))
                {
                    var nuovoItemm = new Canali();
                    // CopiaProprieta fills nuovoItemm from the database row.
                    Libreria.GestioneDB.CopiaProprieta(item, nuovoItemm);
                    risultato.Add(nuovoItemm);
                }

                // The collection is filled completely before the context is disposed.
                return risultato;
            }
        }

        /// <summary>
        /// Returns the Id of the new reservation and writes the new resource-booking Id and stay Id
        /// back into itemCorrente. DataInizio, DataFine and Descrizione must be set, and IdServizi
        /// too when a charge value is given.
        /// </summary>
        internal int RegistraImpegno(Prenotazionirisorse itemCorrente)
        {
            int risultato = 0;
            int idStruttura = 0;
            int idReparto = 0;
            using (var db = new Libreria.DataContext.LibreriaDBContext())
            {
                // The resource must exist and have a department: First throws when there is no
                // matching row, and IdReparto.Value throws when IdReparto is null. Its facility
                // and department are copied to the reservation and to the charge.
                var datiloc = db.risorse.First(x => x.Id == itemCorrente.IdRisorsa);
                idStruttura = datiloc.IdStrutturaRicettiva;
                idReparto = datiloc.IdReparto.Value;
            }

            // A second context is used only to build and save the new booking.
            using (var db = new Libreria.DataContext.LibreriaDBContext())
            {
                //nuova prenotazioni
                Libreria.Model.prenotazioni nuovoItemPrenotazione = new Libreria.Model.prenotazioni();
                nuovoItemPrenotazione.IdStrutturaRicettiva = idStruttura;
                nuovoItemPrenotazione.Stato = "EA";
                nuovoItemPrenotazione.DataInizio = itemCorrente.DataInizio.Value;
                nuovoItemPrenotazione.DataFine = itemCorrente.DataFine.Value;
                nuovoItemPrenotazione.Descrizione = itemCorrente.Descrizione;
                nuovoItemPrenotazione.IdAnagrafica = itemCorrente.IdAnagrafica;
                nuovoItemPrenotazione.DataPrenotazione = DateTime.Today;
                // The reservation's progressive number comes from the "PRENOT" numbering sequence.
                nuovoItemPrenotazione.Progressivo = Varie.GetNumerazione("PRENOT", 0, 0, 0, 0, "", true);
                nuovoItemPrenotazione.IdCanale = itemCorrente.IdCanale;
                // When the item has no channel, or channel 0, the channel from GetObviTix is used
                // instead.
                if(nuovoItemPrenotazione.IdCanale.IsNullOrZero()) nuovoItemPrenotazione.IdCanale = LibreriaHotel.VarieHotel.GetObviTix().IdCanale; 
                nuovoItemPrenotazione.NoteRistorante = itemCorrente.NoteRistorante;
                // For licence "188", the restaurant notes are replaced with the customer's
                // annotations, so itemCorrente.Anagrafica must be loaded in that case.
                if (Libreria.InfoGlobali.LicenzaUso == "188") nuovoItemPrenotazione.NoteRistorante = itemCorrente.Anagrafica.Annotazioni;
                nuovoItemPrenotazione.IdComponentePagante = itemCorrente.IdComponente;

                //nuova sosta
                Libreria.Model.prenotazionidettaglio nuovoItemDettaglio = new Libreria.Model.prenotazionidettaglio();
                nuovoItemDettaglio.DataArrivo = itemCorrente.DataInizio.Value;
                nuovoItemDettaglio.DataPartenza = itemCorrente.DataFine.Value;
                nuovoItemDettaglio.Descrizione = itemCorrente.Descrizione;
                // The stay description is cut to its first 30 characters; the reservation keeps
                // the full text.
                if (nuovoItemDettaglio.Descrizione.Length > 30) nuovoItemDettaglio.Descrizione = nuovoItemDettaglio.Descrizione.Substring(0, 30);

                Libreria.Model.prenotazionirisorse nuovoItemRisorsa = new Libreria.Model.prenotazionirisorse();
                nuovoItemRisorsa.DataInizio = itemCorrente.DataInizio.Value;
                nuovoItemRisorsa.DataFine = itemCorrente.DataFine.Value;
                nuovoItemRisorsa.IdRisorsa = itemCorrente.IdRisorsa;
                nuovoItemRisorsa.IdPuntiAddebito = itemCorrente.IdPuntiAddebito;
                nuovoItemRisorsa.OraInizio = itemCorrente.OraInizio;
                nuovoItemRisorsa.OraFine = itemCorrente.OraFine;
                nuovoItemRisorsa.NumeroAdulti = itemCorrente.NumeroAdulti;
                nuovoItemRisorsa.NumeroBambini = itemCorrente.NumeroBambini;
                // The guest count is the sum of adults and children, for example 2 adults and 1
                // child give 3.
                nuovoItemRisorsa.NumeroOspiti = (FunzioniNumeriche.AggiungiValore(itemCorrente.NumeroAdulti, itemCorrente.NumeroBambini)).ToInt();
                nuovoItemRisorsa.Pasto = itemCorrente.Pasto;
                nuovoItemDettaglio.prenotazionirisorse.Add(nuovoItemRisorsa);

                //addebito
                if (!itemCorrente.ValoreAddebito.IsNullOrZero())
                {
                    var itemMastro = new Libreria.Model.prenotazioniaddebiti();
                    itemMastro.IdServizio = itemCorrente.IdServizi.Value;
                    itemMastro.IdReparto = idReparto;
                    itemMastro.DataInizio = itemCorrente.DataInizio.Value;
                    itemMastro.DataFine = itemCorrente.DataFine;
                    itemMastro.TipoAddebito = "F";
                    itemMastro.Addebito = "C";
                    itemMastro.Quantita = 1;
                    itemMastro.Valore = itemCorrente.ValoreAddebito.Value;
                    nuovoItemDettaglio.prenotazioniaddebiti.Add(itemMastro);

                    // New and edited charges get one entry and no periodicity. Any other operation
                    // marks the charge as daily and creates one entry per day.
                    switch (itemCorrente.Operazione)
                    {
                        case VVModel.TipoOperazione.NuovoAddebito:
                        case VVModel.TipoOperazione.EditAddebito:
                            itemMastro.Periodicita = null;
                            // Entries are only generated when a paying component is known, because
                            // each entry is linked to that component. Without one, the charge is
                            // saved with no entries.
                            if (itemCorrente.IdComponente.HasValue)
                            {
                                var nuovoItemAddebiti = new addebiti();
                                nuovoItemAddebiti.DataAddebito = itemMastro.DataInizio;
                                nuovoItemAddebiti.DataErogazione = itemMastro.DataInizio;
                                nuovoItemAddebiti.Addebito = itemMastro.Addebito;
                                nuovoItemAddebiti.Quantita = itemMastro.Quantita;
                                nuovoItemAddebiti.Valore = itemMastro.Valore;
                                nuovoItemAddebiti.Utente = Libreria.InfoGlobali.CodiceUtente;
                                nuovoItemAddebiti.DataOraRegistrazione = DateTime.Now;
                                nuovoItemAddebiti.IdServizi = itemMastro.IdServizio;
                                nuovoItemAddebiti.IdReparto = itemMastro.IdReparto;
                                nuovoItemAddebiti.IdPrenotazioniComponenti = itemCorrente.IdComponente;
                                itemMastro.addebiti.Add(nuovoItemAddebiti);
                            }
                            break;
                        default:
                            itemMastro.Periodicita = 1;
                            if (itemCorrente.IdComponente.HasValue)
                            {
                                // The range is inclusive: a charge from 10 to 12 gives three
                                // entries on 10, 11 and 12, each carrying the full Valore.
                                for (DateTime dataCampo = itemMastro.DataInizio; dataCampo <= itemMastro.DataFine; dataCampo = dataCampo.AddDays(1))
                                {
                                    var nuovoItemAddebiti = new addebiti();
                                    nuovoItemAddebiti.DataAddebito = dataCampo;
                                    nuovoItemAddebiti.DataErogazione = dataCampo;
                                    nuovoItemAddebiti.Addebito = itemMastro.Addebito;
                                    nuovoItemAddebiti.Quantita = itemMastro.Quantita;
                                    nuovoItemAddebiti.Valore = itemMastro.Valore;
                                    nuovoItemAddebiti.Utente = Libreria.InfoGlobali.CodiceUtente;
                                    nuovoItemAddebiti.DataOraRegistrazione = DateTime.Now;
                                    nuovoItemAddebiti.IdServizi = itemMastro.IdServizio;
                                    nuovoItemAddebiti.IdReparto = itemMastro.IdReparto;
                                    nuovoItemAddebiti.IdPrenotazioniComponenti = itemCorrente.IdComponente;
                                    itemMastro.addebiti.Add(nuovoItemAddebiti);
                                }
                            }
                            break;
                    }
                }

                // The stay is attached only after its resource booking and charge are added, so
                // adding the reservation at the next step brings in the whole graph.
                nuovoItemPrenotazione.prenotazionidettaglio.Add(nuovoItemDettaglio);

                //creazione del cliente pagante
                var nuovoItem = new Libreria.Model.prenotazionicomponenti();
                // An empty component is added to the stay as the paying customer.
                nuovoItemDettaglio.prenotazionicomponenti.Add(nuovoItem);

                //salvo i dati
                db.prenotazioni.Add(nuovoItemPrenotazione);
                // One SaveChanges writes the reservation, bridator stay, resource, charges, daily
                // charges and paying component together. The generated Ids exist only after this
                // call, so the assignments below must follow it.
                db.SaveChanges();
                // The return value is the reservation Id, not the resource-booking Id.
                risultato = nuovoItemPrenotazione.Id;

                // itemCorrente now points at the saved resource booking and stay, so later edits
                // of this item refer to existing rows.
                itemCorrente.Id = nuovoItemRisorsa.Id;
                itemCorrente.IdPrenotazioniDettaglio = nuovoItemDettaglio.Id;
            }

            //copia dell'immagine del documento
            if (!string.IsNullOrEmpty(itemCorrente.ImmagineDocumento))
            {
                // The folder is a network share path made of the server name, the shared folder,
                // "documenti" and the current database name. It is created if it is missing.
                string percorso = "\\\\" + Libreria.InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\documenti\\" + Libreria.InfoGlobali.DatabaseCorrente;
                if (!System.IO.Directory.Exists(percorso)) System.IO.Directory.CreateDirectory(percorso);

                string estensione = System.IO.Path.GetExtension(itemCorrente.ImmagineDocumento);
                // The file name is "AO", the customer Id padded to ten digits, "-0001" and the
                // source extension. For example, customer 42 with a ".jpg" file gives
                // AO0000000042-0001.jpg.
                string percorsoCompleto = percorso + "\\AO" + itemCorrente.IdAnagrafica.Value.ToString("0000000000") + "-0001" + estensione;
                // File.Copy without overwrite throws if that name already exists. The booking is
                // already saved at this point, so a failure here does not undo it.
                System.IO.File.Copy(itemCorrente.ImmagineDocumento, percorsoCompleto);
                // Deleting the source after copying turns the copy into a move.
                System.IO.File.Delete(itemCorrente.ImmagineDocumento);
            }   

            // The caller receives the reservation Id even when no document image was supplied.
            return risultato;
        }

        /// <summary>
        /// Rebuilds a resource's charges. Daily entries of every previous charge are cleared first,
        /// then charges missing from the new list are deleted, then each new or kept charge is
        /// saved and bridator daily entries regenerated.
        /// </summary>
        internal void AggiornaAddebiti(Prenotazionirisorse itemCorrente, ObservableCollection<Prenotazioniaddebiti> listaaddebitiprecedenti, ObservableCollection<Prenotazioniaddebiti> listaAddebiti)
        {
            using (var db= new Libreria.DataContext.LibreriaDBContext())
            {
                // Daily entries are cleared only when the booking has a paying component, which
                // matches the condition used when they are regenerated below.
                if(itemCorrente.IdComponente.HasValue)
                {
                    //pulizia dei dati Prebluk per poter ricreare tutto
                    foreach (Prenotazioniaddebiti itemprec in listaaddebitiprecedenti)
                    {
                        var addebitirisorsa = db.prenotazioniaddebiti.First(x => x.Id == itemprec.Id);
                        // Daily entries are removed and saved one at a time, until the charge has
                        // none left.
                        while (addebitirisorsa.addebiti.FirstOrDefault() != null)
                        {
                            db.Remove(addebitirisorsa.addebiti.FirstOrDefault());
                            db.SaveChanges();
                        }
                    }
                }

                //eliminazione dei dati
                foreach (Prenotazioniaddebiti itemprec in listaaddebitiprecedenti)
                {
                    // A previous charge missing from the new list is deleted together with bridator
                    // daily entries.
                    if (listaAddebiti.FirstOrDefault(x => x.Id == itemprec.Id) == null)
                    {
                        // The charge is loaded with its daily entries before it is removed.
                        var addebitirisorsa = db.prenotazioniaddebiti.Include("addebiti").First(x => x.Id == itemprec.Id);
                        db.Remove(addebitirisorsa);
                        db.SaveChanges();
                    }
                }

                //registrazione o variazione dei dati
                foreach (var itemdareg in listaAddebiti)
                {
                    // An Id of 0 marks a charge that is not saved yet. Any other Id loads the
                    // existing row so the copied values overwrite it.
                    var item = new Libreria.Model.prenotazioniaddebiti();
                    if (itemdareg.Id != 0) item = db.prenotazioniaddebiti.First(x => x.Id == itemdareg.Id);
                    Libreria.GestioneDB.CopiaProprieta(itemdareg, item);
                    // Only new charges are added to the context; existing ones are already tracked
                    // after being loaded.
                    if (itemdareg.Id == 0) db.prenotazioniaddebiti.Add(item);

                    // Without a paying component, the charge is saved without daily entries.
                    if (itemCorrente.IdComponente.HasValue)
                    {
                        // A charge without an end date yields one entry on bridator start date.
                        for (DateTime dataCampo = item.DataInizio; dataCampo <= item.DataFine.GetValueOrDefault(item.DataInizio); dataCampo = dataCampo.AddDays(1))
                        {
                            var nuovoItemAddebiti = new addebiti();
                            nuovoItemAddebiti.DataAddebito = dataCampo;
                            nuovoItemAddebiti.DataErogazione = dataCampo;
                            nuovoItemAddebiti.Addebito = item.Addebito;
                            nuovoItemAddebiti.Quantita = item.Quantita;
                            nuovoItemAddebiti.Valore = item.Valore;
                            nuovoItemAddebiti.Utente = Libreria.InfoGlobali.CodiceUtente;
                            nuovoItemAddebiti.DataOraRegistrazione = DateTime.Now;
                            nuovoItemAddebiti.IdServizi = item.IdServizio;
                            nuovoItemAddebiti.IdReparto = item.IdReparto;
                            nuovoItemAddebiti.IdPrenotazioniComponenti = itemCorrente.IdComponente;
                            item.addebiti.Add(nuovoItemAddebiti);
                        }
                    }

                    // Saving inside the loop gives a new charge bridator Id before the next item is
                    // handled.
                    db.SaveChanges();
                }

            }
        }
        #endregion
    }
}
