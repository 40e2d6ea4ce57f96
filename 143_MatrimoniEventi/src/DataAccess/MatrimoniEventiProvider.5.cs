/*
 * Data-access methods for weddings and events that read rows from the Libreria database into the
 * module's model objects and write edited objects back. Each method opens its own
 * LibreriaDBContext in a using block and disposes it before returning, so no state is shared
 * between calls except the database. Most writes use the same upsert path: find the row by Id, add
 * a new entity when none is found, copy properties with GestioneDB.CopiaProprieta or set fields
 * directly, then commit with GestioneDB.Salvadati. AggiornaAddebito saves the event first, through
 * AggiornaEvento, so the charge can take the event's Id. GetImportoAcconto returns nothing and
 * instead fills the deposit object passed to it.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using MatrimoniEventi.CodiciTipologiaEvento;
using MatrimoniEventi.CodiciTipologicheMatrimoni;
using MatrimoniEventi.Enumeratori;
using MatrimoniEventi.Helpers;
using MatrimoniEventi.Model;
using MatrimoniEventi.StruttureDatiCassa;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.IO.Packaging;
using System.Linq;
using System.Windows;
using System.Xml.Linq;
using static Controlli.DB;
using Main;
using AnagraficaAzienda = Libreria.Model.anagrafica;
using AnagraficaOspiti = Libreria.Model.ospiti;
using ArticoliAlloggio = Libreria.Model.articoli;
using CassaProprietà = Libreria.Model.cassa;
using DocumentoProprietà = Libreria.Model.documenti;
using GruppiSconto = Libreria.Model.gruppisconto;
using OspitiPrenotazioni = Libreria.Model.ospitiprenotazioni;
using PrenotazioniCabine = Libreria.Model.cabineprenotazioni;
using PrenotazioniCamere = Libreria.Model.prenotazionicamere;
using PrenotazioniClienti = Libreria.Model.prenotazioniclienti;
using PrenotazioneProprietà = Libreria.Model.prenotazioni;
using PrenotazioniTotaliModalitaIncasso = Libreria.Model.prenotazionitotaliincasso;
using PrenotazioniTotaliPrestazioni = Libreria.Model.prenotazionitotaliprestazioni;
using CassaModelStampe = Libreria.Model.barmodelstampe;

namespace MatrimoniEventi.DataAccess
{
    public partial class MatrimoniEventiProvider
    {

    #region Intestatari di cassa

        /// <summary>
        /// Restituisce l'intestatario a partire dall'Id della cassa
        /// </summary>
        /// <param name="idCassa"></param>
        /// <returns></returns>
        internal Tabelle GetIntestatario(int idCassa)
        {
            using (LibreriaDBContext datacontext = new LibreriaDBContext())
            {
                // Returns null when the till document does not exist or bridator holder has no matching
                // registry row, since the join is an inner join.
                return (from cassa in datacontext.cassa
                        join anagafica in datacontext.anagrafica
                        on cassa.IdAnagraficaIntestatario equals anagafica.Id
                        where cassa.Id == idCassa
                        select new Tabelle()
                        {
                            // Both values come from the registry row, so the caller gets the
                            // holder's registry Id and business name, not the till document's Id.
                            Id = anagafica.Id,
                            Descrizione = anagafica.RagionprineVane
                        }).FirstOrDefault();
            }
        }

    #endregion

    #region Addebiti

        /// <summary>
        /// Aggiorna/inserisce le righe di addebito riferite ad un evento
        /// </summary>
        /// <param name="addebitoCorrente"></param>
        /// <param name="eventoCorrente"></param>
        internal void AggiornaAddebito(Matrimoniaddebiti addebitoCorrente, MatrimoniEventi.Model.MatrimoniEventi eventoCorrente)
        {
            //Aggiorniamo l'evento e recuperiamo l'Id dell'evento
            AggiornaEvento(eventoCorrente);

            //Assegnamo all'addebito corrente l'Id dell'evento
            addebitoCorrente.IdEvento = eventoCorrente.Id;

            // The charge is saved in bridator own context, separate from the event save, so a failure
            // here leaves the event already stored.
            using (LibreriaDBContext datacontext = new LibreriaDBContext())
            {
                // Looks up the stored charge by the model's Id; when no row has that Id a new
                // entity is added, so one copy-and-save path serves both insert and update.
                matrimoniaddebiti addebito = datacontext.matrimoniaddebiti.FirstOrDefault(x => x.Id == addebitoCorrente.Id);
                if (addebito == null)
                {
                    addebito = new matrimoniaddebiti();
                    datacontext.matrimoniaddebiti.Add(addebito);
                }

                //Vengono impostate le proprietà della riga sulla base dei dati presenti in MatrimoniEventi.Model.Matrimoniaddebiti
                GestioneDB.CopiaProprieta(addebitoCorrente, addebito);

                // Fallback: if the row still has IdEvento 0 after the copy, it is linked directly
                // to the event that was just saved.
                if (addebito.IdEvento == 0) addebito.IdEvento = eventoCorrente.Id;

                // One save commits either the new charge or the changes to the existing one.
                GestioneDB.Salvadati(datacontext);
            }
        }

    #endregion

    #region Canali

        internal ObservableCollection<MatrimoniEventi.Model.Canale> GetCanali()
        {
            using (LibreriaDBContext datacontext = new LibreriaDBContext())
            {
                // The ObservableCollection constructor enumerates the query inside the using
                // block, so every channel is loaded before the context is disposed; no filter is
                // applied.
                return new ObservableCollection<MatrimoniEventi.Model.Canale>((from canale in datacontext.canali
                                                                               select new Canale()
                                                                               {
                                                                                   Id = canale.Id,
                                                                                   Descrizione = canale.Descrizione
                                                                               }));
            }
        }
    #endregion

    #region Acconti

        /// <summary>
        /// Riporta l'Importo e il testo di uno specifico acconto/caparra
        /// </summary>
        /// <param name="accontoCorrente"></param>
        /// <param name="eventoCorrente"></param>
        internal void GetImportoAcconto(MatrimoniEventi.Model.MatrimoniAcconti accontoCorrente, MatrimoniEventi.Model.MatrimoniEventi eventoCorrente)
        {
            using (LibreriaDBContext datacontext = new LibreriaDBContext())
            {
                // Finds the till document by structure, number, type and date, and only in
                // sezionale 1; if more than one row matches, FirstOrDefault keeps just the first.
                var result = (from daticassa in datacontext.cassa
                              where
                                daticassa.IdStrutturaRicettiva == eventoCorrente.IdStruttura
                                && daticassa.NumeroDocumento == accontoCorrente.NumeroDocumento
                                && daticassa.TipoDocumento == accontoCorrente.TipoDocumento
                                && daticassa.DataDocumento == accontoCorrente.DataDocumento
                                && daticassa.Sezionale == 1
                              select new
                              {
                                  TotaleDocumento = daticassa.TotaleDocumento,
                                  cassadettaglio = daticassa.cassadettaglio
                              }).FirstOrDefault();

                // When no document matches, the deposit object is left exactly as it was passed
                // in.
                if (result != null)
                {
                    // The document total becomes the deposit amount after conversion with
                    // ToDecimal.
                    accontoCorrente.Importo = result.TotaleDocumento.ToDecimal();

                    // The text is rebuilt only when the document has detail lines; with none, any
                    // TestoDocumento already on the object is kept.
                    if (result.cassadettaglio.Count() != 0)
                    {
                        // Cleared first so descriptions from an earlier call are not appended to
                        // again.
                        accontoCorrente.TestoDocumento = string.Empty;
                        // Detail lines are joined in Id order, one description per line.
                        foreach (var dettaglio in result.cassadettaglio.OrderBy(x => x.Id))
                        {
                            // A newline is added only once some text exists; for descriptions "A"
                            // and "B" the result is "A" + newline + "B", while an empty first
                            // description followed by "B" gives just "B".
                            if (!string.IsNullOrEmpty(accontoCorrente.TestoDocumento))
                                accontoCorrente.TestoDocumento = accontoCorrente.TestoDocumento + Environment.NewLine;

                            accontoCorrente.TestoDocumento = accontoCorrente.TestoDocumento + dettaglio.Descrizione;
                        }
                    }
                }
            }
        }

    #endregion

    #region Menù

        /// <summary>
        /// Riporta l'elenco dei menu presenti in anagrafica prendendo in considerazione quei soli articoli il cui tipo servizio è uguale a "M"
        /// </summary>
        /// <returns></returns>
        public ObservableCollection<MatrimoniEventi.Model.Menu> GetMenu()
        {
            using (LibreriaDBContext datacontext = new LibreriaDBContext())
            {
                return new ObservableCollection<MatrimoniEventi.Model.Menu>((from menu in datacontext.articoli
                                                                             where menu.htlTipoServizio == "M"
                                                                             select new MatrimoniEventi.Model.Menu()
                                                                             {
                                                                                 // Only the article's Id and description are carried
                                                                                 // into the menu model.
                                                                                 Id = menu.Id,
                                                                                 Descrizione = menu.Descrizione
                                                                             }));
            }
        }

        /// <summary>
        /// Restituisce l'elenco dei menu/portate alla confezione di uno specifico evento
        /// </summary>
        /// <param name="idevento"></param>
        /// <returns></returns>
        public ObservableCollection<MatrimoniEventi.Model.MenuEvento> GetMenuEvento(int idevento)
        {
            using (LibreriaDBContext datacontext = new LibreriaDBContext())
            {
                // Inner join with the articles table: an event menu row whose IdMenu matches no
                // article is left out of the list.
                return new ObservableCollection<MatrimoniEventi.Model.MenuEvento>((from menuevento in datacontext.matrimonimenu
                                                                                   join articoli in datacontext.articoli
                                                                                   on menuevento.IdMenu equals articoli.Id
                                                                                   where menuevento.IdEvento == idevento
                                                                                   select new MatrimoniEventi.Model.MenuEvento
                                                                                   {
                                                                                       Id = menuevento.Id,
                                                                                       IdEvento = menuevento.IdEvento,
                                                                                       IdMenu = articoli.Id,
                                                                                       Descrizione = articoli.Descrizione
                                                                                   }));
            }
        }

        /// <summary>
        /// Aggiorna/inserisce le righe di menù riferite ad un evento
        /// </summary>
        /// <param name="menu"></param>
        public void AggiornaMenuEvento(MatrimoniEventi.Model.MenuEvento menu)
        {
            using (LibreriaDBContext datacontext = new LibreriaDBContext())
            {
                // Upsert by Id: a model whose Id matches no stored row produces a new
                // matrimonimenu entity added to the context.
                matrimonimenu menumatr = datacontext.matrimonimenu.FirstOrDefault(x => x.Id == menu.Id);
                if (menumatr == null)
                {
                    menumatr = new matrimonimenu();
                    datacontext.Add(menumatr);
                }

                //Vengono impostate le proprietà della riga sulla base dei dati presenti in MatrimoniEventi.Model.MenuEvento
                GestioneDB.CopiaProprieta(menu, menumatr);
                // Commits the insert or update made by the property copy above.
                GestioneDB.Salvadati(datacontext);
            }
        }

        /// <summary>
        /// Cancella le righe di menù riferite ad un evento
        /// </summary>
        /// <param name="menu"></param>
        public void CancellaMenu(MatrimoniEventi.Model.MenuEvento menu)
        {
            using (LibreriaDBContext datacontext = new LibreriaDBContext())
            {
                matrimonimenu menumatr = datacontext.matrimonimenu.FirstOrDefault(x => x.Id == menu.Id);
                // A missing row ends the call without saving, so deleting a menu row that is
                // already gone does nothing.
                if (menumatr == null) return;

                datacontext.Remove(menumatr);
                GestioneDB.Salvadati(datacontext);
            }
        }

    #endregion

    #region Annotazioni generali

        public ObservableCollection<MatrimoniEventi.Model.MatrimoniAnnotazioni> GetAnnotazioni(int idEvento)
        {
            using (LibreriaDBContext datacontext = new LibreriaDBContext())
            {
                // The query is deferred; it runs only when the collection below enumerates it.
                var elenco = from note in datacontext.matrimoniannotazioni
                             where note.IdEvento == idEvento
                             select new MatrimoniEventi.Model.MatrimoniAnnotazioni
                             {
                                 Id = note.Id,
                                 IdEvento = note.IdEvento,
                                 Nota = note.Nota
                             };

                // Enumeration happens here, while the context is still open, so the notes are
                // fully loaded before disposal.
                return new ObservableCollection<MatrimoniEventi.Model.MatrimoniAnnotazioni>(elenco);
            }
        }

        public void AggiornaNota(MatrimoniEventi.Model.MatrimoniAnnotazioni annotazioneCorrente)
        {
            using (LibreriaDBContext datacontext = new LibreriaDBContext())
            {
                matrimoniannotazioni matrimoninota = datacontext.matrimoniannotazioni.FirstOrDefault(x => x.Id == annotazioneCorrente.Id);
                // The event Id is set only on a new note; an existing note keeps bridator event and
                // only bridator text changes.
                if (matrimoninota == null)
                {
                    matrimoninota = new matrimoniannotazioni();
                    matrimoninota.IdEvento = annotazioneCorrente.IdEvento;
                    datacontext.matrimoniannotazioni.Add(matrimoninota);
                }

                // The text is written on both paths; Nota is the only field changed on an existing
                // note.
                matrimoninota.Nota = annotazioneCorrente.Nota;

                GestioneDB.Salvadati(datacontext);
            }
        }

        public void CancellaNota(int idnota)
        {
            using (LibreriaDBContext datacontext = new LibreriaDBContext())
            {
                matrimoniannotazioni annotazione = datacontext.matrimoniannotazioni.FirstOrDefault(x => x.Id == idnota);
                // A missing note ends the call without saving, so deleting an Id twice does
                // nothing.
                if (annotazione == null) return;

                datacontext.Remove(annotazione);
                GestioneDB.Salvadati(datacontext);
            }
        }

    #endregion

    #region Storico

        /// <summary>
        /// Riporta lo storico di un matrimonio/evento sulla base del suo Id
        /// </summary>
        /// <param name="idevento"></param>
        /// <returns></returns>
        public ObservableCollection<MatrimoniEventi.Model.StoricoMatrimoni> GetStorico(int idevento)
        {
            // Built by hand instead of by projection so each history row can go through
            // CopiaProprieta into a new model object.
            ObservableCollection<MatrimoniEventi.Model.StoricoMatrimoni> retVal = new ObservableCollection<MatrimoniEventi.Model.StoricoMatrimoni>();

            using (LibreriaDBContext datacontext = new LibreriaDBContext())
            {
                // Enumerates the history rows of the event while the context is open; an event
                // with no history gives an empty collection, never null.
                foreach (var dati in datacontext.storicomatrimoni
                    .Where(dati => dati.IdEvento == idevento))
                {
                    MatrimoniEventi.Model.StoricoMatrimoni storicocorrente = new MatrimoniEventi.Model.StoricoMatrimoni();

                    //Vengono impostate le proprietà della riga sulla base dei dati presenti in Libreria.Model.storicomatrimoni
                    GestioneDB.CopiaProprieta(dati, storicocorrente);

                    // Each copied entry is added in the order the query returns it; no ordering is
                    // requested.
                    retVal.Add(storicocorrente);
                }
            }
            return retVal;
        }

        /// <summary>
        /// Aggiona lo storico di un matrimonio/evento
        /// </summary>
        /// <param name="storico"></param>
        internal int AggiornaStorico(MatrimoniEventi.Model.StoricoMatrimoni storico)
        {
            using (LibreriaDBContext datacontext = new LibreriaDBContext())
            {
                // Always creates a new entity with no lookup, so each call adds one history row
                // and never updates an existing one.
                storicomatrimoni storicomatr = new storicomatrimoni();

                //Vengono impostate le proprietà della riga sulla base dei dati presenti in MatrimoniEventi.Model.StoricoMatrimoni
                GestioneDB.CopiaProprieta(storico, storicomatr);

                //Aggiungiamo al datacontext le proprietà della nuova riga
                datacontext.storicomatrimoni.Add(storicomatr);

                //Se è tutto ok salviamo il datacontext
                GestioneDB.Salvadati(datacontext);
                // The Id is read only after Salvadati has run, so any key set by the save is the
                // value returned to the caller.
                return storicomatr.Id;
            }
        }

    #endregion
    }
}
