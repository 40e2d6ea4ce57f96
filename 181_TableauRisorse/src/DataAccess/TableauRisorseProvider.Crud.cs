/*
 * Reads and changes resource bookings. Each method opens its own LibreriaDBContext and disposes it
 * before returning. CaricaPrenotazioniPDA turns booking rows into view objects with card counts,
 * guest data and an amount still to collect. CancellaPrenotazione removes one resource row or,
 * after the user confirms, marks the whole booking cancelled. ModificaPrenotazione reads the
 * booking's Progressivo, and CaricaPrezzoPda picks a price for a billable point from the season in
 * force on a given day. The methods share no state and need no call order.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using TableauRisorse.Model;
using Libreria.Model;
using Libreria;
using Libreria.DataContext;
using TableauRisorse.VVModel;

namespace TableauRisorse.DataAccess
{
    public partial class TableauRisorseProvider
    {
        /// <summary>
        /// Builds the booking list shown for one billable point on one working day: a booking is
        /// included when the day falls between DataInizio and DataFine inclusive and bridator parent
        /// booking is not cancelled ("CA").
        /// </summary>
        internal ObservableCollection<Prenotazionirisorse> CaricaPrenotazioniPDA(Puntiaddebito pda, DateTime dataLavoro)
        {
            // A new collection is built on every call, so callers never share the list between
            // days or points.
            ObservableCollection<Prenotazionirisorse> result = new ObservableCollection<Prenotazionirisorse>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // One projection gathers the resource row, its detail, the parent booking, the
                // guest record, each component with its cards and charges, and a room code, so the
                // loop below reads everything from one materialised result.
                var prenotazioni =
                    from Tpr in db.prenotazionirisorse
                    where Tpr.IdPuntiAddebito == pda.Id
                    && Tpr.DataInizio <= dataLavoro && Tpr.DataFine >= dataLavoro
                    && Tpr.prenotazionidettaglio.prenotazioni.Stato != "CA"
                    select new
                    {
                        prerisorsa = Tpr,
                        dettaglio = Tpr.prenotazionidettaglio,
                        prenotazione = Tpr.prenotazionidettaglio.prenotazioni,
                        anagrafica = Tpr.prenotazionidettaglio.prenotazioni.anagrafica,
                        componenti = Tpr.prenotazionidettaglio.prenotazionicomponenti
                                            .Select(Tcomp => new
                                                {
                                                    componente = Tcomp,
                                                    carte = Tcomp.carteaddebito,
                                                    addebiti = Tcomp.addebiti.Where(x => x.IdCassa == null)
                                                }),
                        camera = Tpr.prenotazionidettaglio.prenotazionirisorse.Where(x => x.risorse.tipologierisorse.Tipo == "C").FirstOrDefault().risorse.Codice
                    };

                // ToList runs the query while the context is still open; the loop works on the
                // loaded objects.
                foreach (var item in prenotazioni.ToList())
                {
                    Prenotazionirisorse newpr = new Prenotazionirisorse();
                    // CopiaProprieta fills the view object from the entity, and the extra fields
                    // are then set by hand from the related rows.
                    GestioneDB.CopiaProprieta(item.prerisorsa, newpr);
                    newpr.DataPartenza = item.dettaglio.DataPartenza;
                    newpr.Descrizione = item.prenotazione.Descrizione;
                    foreach (var comp in item.componenti)
                    {
                        foreach (var carta in comp.carte)
                        {
                            // Only cards in state "A" are counted as active and listed; every
                            // card, whatever bridator state, adds to the total.
                            if (carta.Stato == "A")
                            {
                                newpr.NumeroCarte++;
                                newpr.NumeroCarteTotali++;
                                newpr.CarteAddebito += carta.Codice + ";";
                            }
                            else
                            {
                                newpr.NumeroCarteTotali++;
                            }
                        }
                        foreach (var add in comp.addebiti)
                        {
                            decimal quantita;
                            decimal valoredacalcolare;


                            // A stored quantity of zero counts as one. For example, Valore 10 and
                            // Sconto 2 give 8 with Quantita 0, and 24 with Quantita 3.
                            quantita = 1;
                            if (add.Quantita != 0) quantita = (decimal)add.Quantita;
                            valoredacalcolare = ((decimal)add.Valore - (decimal)add.Sconto) * quantita;
                            // Each charge is added into DaIncassare through
                            // FunzioniNumeriche.AggiungiValore, summing across all components of
                            // the booking detail.
                            newpr.DaIncassare = FunzioniNumeriche.AggiungiValore(newpr.DaIncassare, valoredacalcolare) ;
                        }
                    }
                    newpr.Camera = item.camera;
                    newpr.NumeroOspiti = item.prerisorsa.NumeroOspiti;
                    // When a room code was found, the collected total is discarded, so an amount
                    // to collect is kept only for bookings without a room.
                    if (!string.IsNullOrEmpty(newpr.Camera))
                        newpr.DaIncassare = null;

                    result.Add(newpr);
                    // The guest record is loaded through a separate provider only when the booking
                    // has an IdAnagrafica. It is set on the object already added to the result.
                    if (item.prenotazione.IdAnagrafica != null)
                        newpr.Anagrafica = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica((int)item.prenotazione.IdAnagrafica);
                }
            }

            return result;
        }


        /// <summary>
        /// Returns the Id of the parent booking, whichever branch is taken.
        /// </summary>
        internal int CancellaPrenotazione(Prenotazionirisorse itemCorrente)
        {
            int result = 0;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Libreria.Model.prenotazionirisorse pr = db.prenotazionirisorse.FirstOrDefault(x => x.Id == itemCorrente.Id);
                Libreria.Model.prenotazionidettaglio pd = db.prenotazionidettaglio.FirstOrDefault(x => x.Id == pr.IdPrenotazioniDettaglio);
                Libreria.Model.prenotazioni pren = db.prenotazioni.Include("prenotazionidettaglio")
                                                                    .Include("prenotazionidettaglio.prenotazionirisorse")
                                                                    .FirstOrDefault(x => x.Id == pd.IdPrenotazione);
                result = pren.Id;
                // The user is asked only when the booking has exactly one detail and that detail
                // has exactly one resource row. In every other case, only this resource row is
                // deleted.
                if (pren.prenotazionidettaglio.Count() == 1 && pd.prenotazionirisorse.Count() == 1)
                {
                    if (MessageBox.Show("Cancello la prenotazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                    {
                        // On Yes, the resource row is kept and the whole booking is marked "CA",
                        // which also hides it from CaricaPrenotazioniPDA.
                        pren.Stato = "CA";
                        LibreriaHotel.WPFCancellazionePrenotazione wpfcancellazione = new LibreriaHotel.WPFCancellazionePrenotazione();
                        wpfcancellazione.ShowDialog();
                        // The cancellation reason is stored only when the dialog closes with true.
                        // Closing it any other way leaves the booking cancelled with no reason.
                        if ((wpfcancellazione.DialogResult != null) && (wpfcancellazione.DialogResult != false))
                        {
                            pren.TipoMotivoCancellazione = wpfcancellazione.TipoCancellazione.Codice;
                            pren.MotivoCancellazione = wpfcancellazione.MotivoCancellazione;
                        }
                    }
                    else
                    {
                        // On No, only this resource row is removed, and the booking keeps its
                        // state.
                        db.prenotazionirisorse.Remove(pr);
                    }
                }
                else
                {
                    db.prenotazionirisorse.Remove(pr);
                }
                // A single SaveChanges writes either the deletion or the cancellation fields.
                db.SaveChanges();
            }

            return result;
        }

        internal int ModificaPrenotazione(Prenotazionirisorse itemCorrente)
        {
            int result = 0;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The Include paths load the detail and booking, so the Progressivo can be read in
                // one query.
                Libreria.Model.prenotazionirisorse pr = db.prenotazionirisorse
                                                                .Include("prenotazionidettaglio")
                                                                .Include("prenotazionidettaglio.prenotazioni")
                                                                .FirstOrDefault(x => x.Id == itemCorrente.Id);
                result = pr.prenotazionidettaglio.prenotazioni.Progressivo;
            }
            return result;
        }

        /// <summary>
        /// Returns null when no season date, no price reference or no matching price row is found.
        /// </summary>
        internal decimal? CaricaPrezzoPda(int? idctrhotel, DateTime datalavoro, Puntiaddebito pda, bool swfestivo,TipoOperazione operazione)
        {
            decimal? prezzo = null;
            //Ricava la stagione su cui si trova
            //Ricava il prezzo a seconda del tipo presenza

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Selects the dates of the hotel contract's seasons that start on or before the
                // working day.
                var dati = db.ctrhoteldate.Where(Tdata => Tdata.ctrhotelstagioni.ctrhotelriferimenti.IdCtrHotel == idctrhotel
                                                            && Tdata.DataInizio<= datalavoro);

                // The query itself is never null, so the Count test is what skips the lookup when
                // no season has started yet.
                if (dati != null && dati.Count()!=0)
                {
                    // The latest start wins. With starts on day 10 and day 40 and a working day of
                    // 50, the day-40 row gives the season.
                    var resultdata = dati.OrderByDescending(o=>o.DataInizio).First();

                    Libreria.Model.puntiaddebito tipopda = db.puntiaddebito.FirstOrDefault(x => x.Id == pda.Id);
                    // A price is looked up only when the billable point stored in the database has
                    // a nonzero RiferimentoPrezzo.
                    if (FunzioniNumeriche.IsNullOrZero(tipopda.RiferimentoPrezzo) == false)
                    {
                        // The price row must match the season, the billable point's type and its
                        // price reference.
                        var prezzopda = db.ctrhotelprezzipda.FirstOrDefault(x => x.IdCtrhotelStagioni == resultdata.IdCtrHotelStagioni && 
                                                                                    x.IdTipiPuntiAddebito == pda.IdTipiPuntiAddebito && 
                                                                                    x.RiferimentoPrezzo == pda.RiferimentoPrezzo);
                        if (prezzopda != null)
                        {             
                            // A month booking takes PrezzoMensile and a season booking takes
                            // PrezzoStagionale. Any other operation takes the daily Prezzo,
                            // replaced by Prezzo1 on holidays when Prezzo1 is nonzero.
                            switch(operazione)
                            {
                                case TipoOperazione.PrenotaMese:
                                    prezzo = prezzopda.PrezzoMensile ;
                                    break;
                                case TipoOperazione.PrenotaStagione:
                                    prezzo = prezzopda.PrezzoStagionale;
                                    break;
                                default:
                                    prezzo = prezzopda.Prezzo;
                                    if (swfestivo && FunzioniNumeriche.IsNullOrZero(prezzopda.Prezzo1)==false)
                                        prezzo = (decimal)prezzopda.Prezzo1;
                                    break;

                            }
                        }
                    }
                }
            }
            return (prezzo);
        }
    }
}
