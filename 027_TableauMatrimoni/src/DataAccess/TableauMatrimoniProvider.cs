/*
 * Reads wedding-booking data through short-lived LibreriaDBContext instances and copies rows into
 * Tabelle, StrutturaRicettiva and Prenotazione objects, so nothing it returns depends on an open
 * context. The constructor loads event types, contact states and the state list once.
 * GetTipiEventi then returns that cached collection, while the other lookups query the database on
 * every call. GetContatto combines a contact with its referents, venue and optional linked event,
 * and GetEvento returns a lighter event summary. CancellaContatto is the only method that writes:
 * it may ask the user through a message box, then saves with GestioneDB.Salvadati.
 */
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using MatrimoniStati.Model;
using TableauMatrimoni.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria.Model;
using Libreria;
using System.Windows;

namespace TableauMatrimoni.DataAccess;

public class TableauMatrimoniProvider
{
    private string stringaconnessionedb;
    /// <summary>
    /// Filled once by the constructor and returned as the same instance by GetTipiEventi, so later
    /// database changes to event types are not seen here.
    /// </summary>
    private ObservableCollection<Tabelle> tipieventi;
    public ObservableCollection<Tabelle> StatoContatti { get; set; }
    public ObservableCollection<StatoContatto> ListaStati;

    public TableauMatrimoniProvider()
    {
        tipieventi = CaricaTipiEventi();

        StatoContatti = CaricaStatiContatti();
        MatrimoniStati.DataAccess.MatrimoniStatiProvider state = new MatrimoniStati.DataAccess.MatrimoniStatiProvider();
        ListaStati = state.CaricaStati();
    }

    public ObservableCollection<Tabelle> CaricaStatiContatti()
    {
        using (var db = new LibreriaDBContext())
        {
            // The ObservableCollection constructor enumerates the query at this point, so rows are
            // fetched before the using block disposes the context; only tabellaparametri rows
            // whose TipoTabella is "STATOCONT" are kept.
            return new ObservableCollection<Tabelle>
                (db.tabellaparametri
                 .Where(tipi => tipi.TipoTabella == "STATOCONT")
                 .Select(tipi => new Tabelle()
                 {
                     Id = tipi.Id,
                     Codice = tipi.Codice,
                     Descrizione = tipi.Descrizione
                 }));
        }
    }

    private ObservableCollection<Tabelle> CaricaTipiEventi()
    {
        using (var db = new LibreriaDBContext())
        {
            return new ObservableCollection<Tabelle>
                (db.matrimonitipieventi
                 .Select(tipi => new Tabelle()
                 {
                     Id = tipi.Id,
                     Codice = tipi.Codice,
                     Descrizione = tipi.Descrizione
                 }));
        }
    }

    public List<StrutturaRicettiva> GetListaStrutture()
    {
        using (var contesto = new LibreriaDBContext())
        {
            // Only Id and Descrizione are copied; every other StrutturaRicettiva member keeps its
            // default value.
            return new List<StrutturaRicettiva>
                (contesto.strutturericettive
                    .Select(items => new StrutturaRicettiva()
                    {
                        Id = items.Id,
                        Descrizione = items.Descrizione,
                    })
                );
        }
    }

    /// <summary>
    /// Overwrites the caller's anno and mese with the local clock's year and month (1 to 12); the
    /// values passed in are ignored.
    /// </summary>
    public void SetMeseCorrente(ref int anno, ref int mese)
    {
        anno = DateTime.Now.Year;
        mese = DateTime.Now.Month;
    }

    internal ObservableCollection<Tabelle> GetTipiEventi()
    {
        return tipieventi;
    }

    internal Prenotazione GetContatto(int id)
    {
        Prenotazione contatto = null;
        using (var contesto = new LibreriaDBContext())
        {
            // The projection selects the related anagrafica records, venue and event, so they are
            // read while the context is still open and can be used after it is disposed.
            var dati = contesto.matrimonicontatti
                .Where(contatti => contatti.Id == id)
                .Select(contatti => new
                {
                    contatti.Id,
                    contatti.IdStruttura,
                    contatti.DataScadenzaOpzione,
                    contatti.Descrizione,
                    contatti.NumeroOspiti,
                    contatti.swRitoCivile,
                    contatti.anagrafica,
                    anagrafica1 = contatti.anagrafica_IdAnagrafica2,
                    contatti.strutturericettive,
                    contatti.IdEvento,
                    contatti.matrimonieventi
                }).FirstOrDefault();
            // When no contact has this id, dati is null and the method returns null.
            if (dati != null)
            {
                contatto = new Prenotazione();
                contatto.Id = dati.Id;
                contatto.IdStruttura = dati.IdStruttura;
                contatto.DataScadenzaOpzione = dati.DataScadenzaOpzione;
                contatto.Descrizione = dati.Descrizione;
                contatto.NumeroOspiti = dati.NumeroOspiti;
                contatto.swRitoCivile = dati.swRitoCivile;
                // Each referent is optional; a missing one leaves Referente1 or Referente2 at its
                // default.
                if (dati.anagrafica != null)
                    contatto.Referente1 = dati.anagrafica.RagionprineVane;
                if (dati.anagrafica1 != null)
                    contatto.Referente2 = dati.anagrafica1.RagionprineVane;
                contatto.Struttura = dati.strutturericettive.Descrizione;
                // Event fields are filled only when the contact is linked to an event; otherwise
                // IdEvento, IdSala, DataEvento and the three sw flags keep their defaults.
                if (dati.IdEvento != null)
                {
                    contatto.IdEvento = dati.IdEvento;
                    contatto.IdSala = dati.matrimonieventi.IdSala;
                    contatto.DataEvento = dati.matrimonieventi.DataEvento;
                    contatto.swAllestimentoFloreale = dati.matrimonieventi.swAllestimentoFloreale;
                    contatto.swIntrattenimentoMusicale = dati.matrimonieventi.swIntrattenimentoMusicale;
                    contatto.swLocationEsclusiva = dati.matrimonieventi.swLocationEsclusiva;
                }
            }
        }
        return contatto;

    }

    internal Prenotazione GetEvento(int id)
    {
        Prenotazione evento = new Prenotazione();
        using (var contesto = new LibreriaDBContext())
        {
            // FirstOrDefault yields null when no event has this id, and that null replaces the
            // Prenotazione created above, so the caller receives null.
            evento = contesto.matrimonieventi
                .Where(eventi => eventi.Id == id)
                .Select(eventi => new Prenotazione()
                {
                    Descrizione = eventi.Descrizione,
                    Struttura = eventi.strutturericettive.Descrizione,
                    DataEvento = (DateTime?)eventi.DataEvento,
                }
                    ).FirstOrDefault();

        }
        return evento;
    }

    /// <summary>
    /// Cancels contact id. When data matches one of bridator three optioned dates, the user picks: Yes
    /// clears only the matching slots, No sets Stato to "CA", Cancel returns before anything is
    /// saved. With data null or unmatched, Stato becomes "CA" without asking. An unknown id does
    /// nothing.
    /// </summary>
    internal void CancellaContatto(int id, DateTime? data)
    {
        using (var contesto = new LibreriaDBContext())
        {
            var contatto = contesto.matrimonicontatti.FirstOrDefault(
                x => x.Id == id);
            if (contatto != null)
                {
                // Without the data != null guard, lifted nullable equality would treat an empty
                // slot as equal to a null data, and the user would be prompted for no real date.
                if (data != null &&
                  (contatto.DataOpzionata1 == data || contatto.DataOpzionata2 == data || contatto.DataOpzionata3 == data))
                    {
                    MessageBoxResult messageBoxResult = System.Windows.MessageBox.Show(
                        "Solo la data opzionata?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel);
                    // Returning here skips Salvadati, so the context is disposed with no change
                    // stored.
                    if (messageBoxResult == MessageBoxResult.Cancel)
                        return;
                    if (messageBoxResult == MessageBoxResult.Yes)
                        {
                        // The three checks are independent: if slots 1 and 3 hold the same date,
                        // both become null.
                        if (contatto.DataOpzionata1 == data)
                            contatto.DataOpzionata1 = null;
                        if (contatto.DataOpzionata2 == data)
                            contatto.DataOpzionata2 = null;
                        if (contatto.DataOpzionata3 == data)
                            contatto.DataOpzionata3 = null;
                        }
                    else
                        contatto.Stato = "CA";
                    }
                else
                    contatto.Stato = "CA";
                // Both the Yes path and the "CA" paths reach this single save, so either change is
                // stored here.
                GestioneDB.Salvadati(contesto);
                }
        }
    }
}
