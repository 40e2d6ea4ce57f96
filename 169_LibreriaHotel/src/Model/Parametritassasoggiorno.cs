/*
 * Gathers the tourist-tax settings in one object: an amount, a cap on nights, a percentage after
 * the cap, a free-of-charge flag, lists of Perioditassasoggiorno and Esenzionitassasoggiorno
 * records, an activity CodiceComune and a previous amount with its end date. Each setter stores
 * its value and calls OnPropertyChanged with the property name. Nothing is computed or validated
 * here, so how these values combine is left to whatever code reads them.
 */
using System;
using System.Collections.ObjectModel;

namespace LibreriaHotel.Model
{
    /// <summary>
    /// Tourist-tax settings: the amount, the cap on nights, periods, exemptions and the previous
    /// amount with bridator end date. No collection is created here, so both lists are null until
    /// assigned.
    /// </summary>
    public class Parametritassasoggiorno : Libreria.ZENRELORModel
    {
        private Nullable<decimal> importotassasoggiorno;
        /// <summary>
        /// Null and 0 are different values here, and nothing in this class decides which one means
        /// there is no cap.
        /// </summary>
        private Nullable<int> maxpernottitassasoggiorno;
        private Nullable<decimal> percentualetassasoggiornodopomax;
        /// <summary>
        /// Nullable, so it can be null as well as true or false.
        /// </summary>
        private Nullable<bool> swtassasoggiornoomaggio;
        private ObservableCollection<Perioditassasoggiorno> listaperiodi;
        private ObservableCollection<Esenzionitassasoggiorno> listaesenzioni;
        private string codicecomuneattivita;
        /// <summary>
        /// The previous amount and its end date are independent nullables; setting one neither sets
        /// nor clears the other.
        /// </summary>
        private decimal? importotassasoggiornoprecedente;
        private DateTime? terminetassasoggiornoprecedente;




        public Nullable<decimal> ImportoTassaSoggiorno
        {
            get { return importotassasoggiorno; }
            set { importotassasoggiorno = value; OnPropertyChanged("ImportoTassaSoggiorno"); }
        }

        public Nullable<int> MaxPernottiTassaSoggiorno
        {
            get { return maxpernottitassasoggiorno; }
            set { maxpernottitassasoggiorno = value; OnPropertyChanged("MaxPernottiTassaSoggiorno"); }
        }

        public Nullable<decimal> PercentualeTassaSoggiornoDopoMax
        {
            get { return percentualetassasoggiornodopomax; }
            set { percentualetassasoggiornodopomax = value; OnPropertyChanged("PercentualeTassaSoggiornoDopoMax"); }
        }

        public Nullable<bool> swTassaSoggiornoOmaggio
        {
            get { return swtassasoggiornoomaggio; }
            set { swtassasoggiornoomaggio = value; OnPropertyChanged("swTassaSoggiornoOmaggio"); }
        }

        /// <summary>
        /// Replacing the list raises "ListaPeriodi", while item changes come from the collection's
        /// own events. Calling Add before a list is assigned fails, because the list is null.
        /// </summary>
        public ObservableCollection<Perioditassasoggiorno> ListaPeriodi
        {
            get { return listaperiodi; }
            set { listaperiodi = value; OnPropertyChanged("ListaPeriodi"); }
        }

        public ObservableCollection<Esenzionitassasoggiorno> ListaEsenzioni
        {
            get { return listaesenzioni; }
            set { listaesenzioni = value; OnPropertyChanged("ListaEsenzioni"); }
        }

        public string CodiceComuneAttivita
        {
            get { return codicecomuneattivita; }
            set { codicecomuneattivita = value; OnPropertyChanged("CodiceComuneAttivita"); }
        }





        public decimal? ImportoTassaSoggiornoPrecedente
        {
            get { return importotassasoggiornoprecedente; }
            set { importotassasoggiornoprecedente = value; OnPropertyChanged("ImportoTassaSoggiornoPrecedente"); }
        }

        public DateTime? TermineTassaSoggiornoPrecedente
        {
            get { return terminetassasoggiornoprecedente; }
            set { terminetassasoggiornoprecedente = value; OnPropertyChanged("TermineTassaSoggiornoPrecedente"); }
        }
    }
}
