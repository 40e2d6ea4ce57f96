using Libreria;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Printing;
using System.Windows;

namespace Prenotazioni.VVModel
{
    public partial class PrenotazioniVVM: INotifyPropertyChanged
    {

        internal void ControlloDettaglioRisorsaAssegnataComponenti()
        {
            if (CameraAssegnata == null)
                return;

            /* verifico che la risorsa sia già presente nell'elenco */
            Model.Prenotazionirisorse risorsafound = null;

            // The guest's previous room goes back into the free list. Bridator count rises by one, or
            // it is re-added as a clone with a count of 1.
            if (ComponenteCorrente.CameraArrivo != null)
            {
                risorsafound =  ListaCamereAssegnazione.FirstOrDefault(x => x.CodiceHash == ComponenteCorrente.CameraArrivo.CodiceHash);
                if (risorsafound != null)
                {
                    /* lo trovo il conteggio viene ammentato di una unità, la risorsa non viene creata ne aggiunta */
                    risorsafound.NumeroOspiti += 1;
                }
                else
                {
                    /* se non lo trovo la risorsa viene creata e impostata inizialmente a 1 il numero di ospiti */
                    risorsafound = ComponenteCorrente.CameraArrivo.Clone() as Model.Prenotazionirisorse;
                    risorsafound.NumeroOspiti = 1;
                    ListaCamereAssegnazione.Add(risorsafound);
                    // The list is rebuilt sorted by CodiceRisorsa and the property is replaced, so
                    // bindings see a new instance. risorsafound is the same object inside the new
                    // list.
                    ListaCamereAssegnazione = new ObservableCollection<Model.Prenotazionirisorse>(ListaCamereAssegnazione.OrderBy(o => o.CodiceRisorsa));
                }
            }


            /* le risorsa selezionata in precedenza viene impostata come camera di arrivo */
            ComponenteCorrente.CameraArrivo = CameraAssegnata;
            // Clearing the selection makes a repeated call return early at the null check, so
            // nothing is counted twice.
            CameraAssegnata = null;

            // The newly assigned room takes one place. For example, a count of 1 drops to 0 and
            // the entry is removed.
            risorsafound = ListaCamereAssegnazione.FirstOrDefault(x => x.CodiceHash == ComponenteCorrente.CameraArrivo.CodiceHash);
            if (risorsafound != null)
            {
                /* lo trovo il se è già presente decremento di un unità */
                risorsafound.NumeroOspiti -= 1;
                if (!(risorsafound.NumeroOspiti > 0))
                    ListaCamereAssegnazione.Remove(risorsafound);
            }

        }

        internal void VisualizzaStorico()
        {
           
            // Without a linked guest there is no history to load.
            if (ItemCorrente.IdAnagrafica.IsNullOrZero())
                return;

            ListaStorico = provider.CaricaStorico(ItemCorrente.IdAnagrafica.Value, ItemCorrente.Id,ListaStatoFiltro);
            
            // No dialog is opened when the filtered history is empty.
            if (ListaStorico.Count() == 0)
                return;

            WPFPrenotazioniStorico win = new(this);
            win.ShowDialog();

        }


        /// <summary>
        /// Calcola il totale del preconto senza considerare i servizi nascosti
        /// </summary>
        /// <returns>Restituisce il totale</returns>
        public decimal? Preconto()
        {
            // Hidden services are excluded; the second argument is always passed as true by both
            // overloads.
            return Preconto(false, true);
        }




        /// <summary>
        /// Calcola il totale del preconto specificando se devono considerarsi i servizi nascosti
        /// </summary>
        /// <param name="swnascosto">Considera i prodotti nascosti</param>
        /// <returns>Restituisce il totale</returns>
        public decimal? Preconto(bool swnascosto)
        {
            return Preconto(swnascosto, true);
        }
    }
}
