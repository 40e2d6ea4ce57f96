/*
 * View model for the events planning. It holds the planning window, from DataInizio to a DataFine
 * derived from it, along with layout sizes and the hall and booking lists, and it exposes
 * parameterless events for the views. Setting DataInizio recomputes DataFine, notifies both
 * properties and raises OnAggiornatoPlanning, which VisualizzaPlanning also raises on request.
 * Display settings come from the provider's obvitix and from
 * LibreriaHotel.VarieHotel.GetObviTix(), with defaults when they are unset.
 */
using System;
using System.Collections.Generic;
using TableauEventi.DataAccess;
using Libreria;
using TableauEventi.Model;

namespace TableauEventi.VVModel
{
    public class PlanningEventiVVM : ZENRELORModel
    {

        TableauEventiProvider provider;

        DateTime datainizio;
        public delegate void AggiornatoPlanningEvent();
        /// <summary>
        /// Initialised to an empty handler, so raising it needs no null check.
        /// </summary>
        public event AggiornatoPlanningEvent OnAggiornatoPlanning = () => { };
        public DateTime DataInizio
        {
            get { return datainizio; }
            set
            {
                datainizio = value;

                OnPropertyChanged("DataInizio");

                // Read on every set, so the provider and bridator obvitix must exist before the first
                // assignment in the constructor.
                int? nn = provider.obvitix.NumeroGiorniPlanning;


                // The window is NumeroGiorniPlanning days long, or 90 when that is unset. With a
                // value of 30, DataFine is DataInizio plus 30 days.
                if (nn == null)
                    datafine = datainizio.AddDays(90);
                else
                    datafine = datainizio.AddDays(nn.Value);

                OnPropertyChanged("DataFine");

                OnAggiornatoPlanning();
            }
        }

        public DateTime DataFine
        {
            get { return datafine; }
        }
     
        public Model.StrutturaRicettiva StrutturaCorrente;

        DateTime datafine;



        double altezzapercoefficiente;

        public double AltezzaPerCoefficiente
        {
            get { return altezzapercoefficiente; }
            set
            {
                altezzapercoefficiente = value;
                OnPropertyChanged("AltezzaPerCoefficiente");
            }
        }
        double altezzauc;

        public double AltezzaUC
        {
            get { return altezzauc; }
            set
            {
                altezzauc = value;
                OnPropertyChanged("AltezzaUC");
            }
        }

        double larghezzauc;

        public double LarghezzaUC
        {
            get { return larghezzauc; }
            set
            {
                larghezzauc = value;
                OnPropertyChanged("LarghezzaUC");
            }
        }


        /// <summary>
        /// While true, the next Loaded of UCPlanning skips drawing and clears this flag.
        /// </summary>
        internal bool swPrimaVolta;

        public bool AbilitaVisualizza { get; internal set; }

        internal void TableauEventi()
        {
            OnTornaTableau();
        }

        public int GiorniPlanning { get; internal set; }
        internal void VisualizzaPlanning()
        {
            

            OnAggiornatoPlanning();
        }

        public PlanningEventiVVM(TableauEventiProvider provider)
        {

            this.provider = provider;

            dimensionefont = LibreriaHotel.VarieHotel.GetObviTix().DimensioneFontPlanning;

            if (dimensionefont == null)
                dimensionefont = 12;

            // Runs the DataInizio setter, so DataFine is set and OnAggiornatoPlanning fires here.
            // Only the initial empty handler receives it, since nothing can have subscribed yet.
            DataInizio = provider.obvitix.DataLavoro;

            larghezzacolonnaplanning = LibreriaHotel.VarieHotel.GetObviTix().LarghezzaColonnaPlanning;

            // A null value or one below 5 is raised to 5, so 3 becomes 5.
            if (larghezzacolonnaplanning == null || larghezzacolonnaplanning < 5)
                larghezzacolonnaplanning = 5;

            int? numerogiorni = provider.obvitix.NumeroGiorniPlanning;

            // Uses the same 90-day default as the DataFine calculation, so GiorniPlanning matches
            // the window length set above.
            if (numerogiorni == null)
                GiorniPlanning = 90;
            else
                GiorniPlanning = (int)provider.obvitix.NumeroGiorniPlanning;

        }
        internal int? dimensionefont;

        internal int? larghezzacolonnaplanning;

        List<Risorsa> listasale;

        List<Prenotazione> listaprenotazioni;

        public List<Risorsa> ListaSale
        {
            get { return listasale; }
            set
            {
                listasale = value;
                OnPropertyChanged("ListaSale");
            }
        }

        public List<Prenotazione> ListaPrenotazioni
        {
            get { return listaprenotazioni; }
            set
            {
                listaprenotazioni = value;
                OnPropertyChanged("ListaPrenotazioni");
            }
        }

        public List<StrutturaRicettiva> ListaStrutture { get; set; }

        public DateTime DataLavoro { get; internal set; }



        public delegate void TornaTableauEvent();
        /// <summary>
        /// Raised through TableauEventi() and starts with an empty handler, like
        /// OnAggiornatoPlanning.
        /// </summary>
        public event TornaTableauEvent OnTornaTableau = () => { };

        internal List<Prenotazione> GetPrenotazioni()
        {
            // Queries the provider for StrutturaCorrente over the current DataInizio to DataFine
            // window. StrutturaCorrente is a public field that nothing here assigns.
            return provider.GetPrenotazioni(StrutturaCorrente, null, DataInizio, DataFine, "");
        }
    }
}
