/*
 * Data types for the minimum-pay calculation. ElementiRetributivi is one pay element with its
 * amount and flags. Minimi holds the computed totals, the element lists and a 17-slot Valori
 * array. Variante carries the divisors, hours, contract and elements that the calculation reads.
 * ElementiRetributivi.IndicePerCalcolo turns an element's IndiceCalcolo into the Valori slot it is
 * summed into.
 */
using Libreria;
using System.Collections.ObjectModel;

namespace LibreriaPaghe.CalcolaMinimi.Model
{
    public class ElementiRetributivi
    {
        public int Id { get; set; }
        public decimal Valore { get; set; }
        /// <summary>
        /// Set by the calculation to the monthly amount before Valore is divided into an hourly or
        /// daily figure.
        /// </summary>
        public decimal ValoreMensile { get; set; }
        public string Tipo { get; set; }
        public string TipoCalcolo { get; set; }
        /// <summary>
        /// When true, the element keeps its full amount when part-time scaling applies.
        /// </summary>
        public bool swEsclusioneRiprPT { get; set; }
        /// <summary>
        /// When true, the element is left out of the pay totals, but it still reaches Valori and
        /// the element list.
        /// </summary>
        public bool swEsclusioneRetribuzione {  get; set; }
        public bool? swAssoggettamentoSindacato { get; set; }
        


        public int IndiceCalcolo { get; set; }

        public decimal Quantita { get; set; }
        /// <summary>
        /// Maps IndiceCalcolo to a zero-based slot. Values 1–10 lose 1 (so they become 0–9), and
        /// values above 10 lose 3, e.g. 12 → 9 and 19 → 16. A value of 0 gives −1, which the
        /// calculation's range check skips.
        /// </summary>
        public int IndicePerCalcolo
        {
            get
            {
                return IndiceCalcolo > 10 ? IndiceCalcolo - 3 : IndiceCalcolo-1;
            }
        }
        public bool swAssorbibile { get; set; }

    }

    public class Minimi 
    {
        public decimal RetribuzioneMensile { get; set; }
        public decimal RetribuzioneGiornaliera { get; set; }
        public decimal RetribuzioneOraria { get; set; }
        public decimal RetribuzioneRateo { get; set; }
        public ObservableCollection<ElementiRetributivi> ElementiRetributivi { get; set; }
        public ObservableCollection<ElementiRetributivi> ElementiContrattuali { get; set; }
        /// <summary>
        /// The constructor sizes this array to 17, matching the slots 0–16 the calculation fills.
        /// </summary>
        public decimal[] Valori { get; set; }

        public Minimi()
        {
            Valori = new decimal[17];
        }
    }

    /// <summary>
    /// Each setter stores the value and then calls OnPropertyChanged with the property's name, on
    /// every assignment.
    /// </summary>
    public class Variante : ZENRELORModel
    {
        private decimal oresettimanali;
        private decimal oreparttime;
        private decimal divisoregiornaliero;
        private decimal divisoreorario;
        private int idcontratto;
        private int? idlivello;
        private TipoValori tipovalori;
        private ObservableCollection<ElementiRetributivi> elementiretributivi;

        public decimal OreSettimanali 
        { 
            get 
            { 
                return oresettimanali; 
            } 
            set 
            { 
                oresettimanali = value; 
                OnPropertyChanged("OreSettimanali"); 
            } 
        }
        /// <summary>
        /// A value above 0 makes the calculation scale pay by OrePartTime / OreSettimanali.
        /// </summary>
        public decimal OrePartTime
        {
            get
            {
                return oreparttime;
            }
            set
            {
                oreparttime = value;
                OnPropertyChanged("OrePartTime");
            }
        }
        /// <summary>
        /// A value of 0 means there is no daily divisor, and daily pay is then reported as 0.
        /// </summary>
        public decimal DivisoreGiornaliero 
        { 
            get 
            { 
                return divisoregiornaliero;
            } 
            set 
            { 
                divisoregiornaliero = value;
                OnPropertyChanged("DivisoreGiornaliero"); 
            } 
        }
        public decimal DivisoreOrario 
        { 
            get 
            { 
                return divisoreorario; 
            }
            set 
            { 
                divisoreorario = value; 
                OnPropertyChanged("DivisoreOrario");
            }
        }
        public int IdContratto 
        { 
            get 
            { 
                return idcontratto; 
            }
            set 
            { 
                idcontratto = value; 
                OnPropertyChanged("IdContratto"); 
            } 
        }
        public int? IdLivello 
        { 
            get 
            { 
                return idlivello; 
            }
            set 
            { 
                idlivello = value; 
                OnPropertyChanged("IdLivello"); 
            }
        }
        /// <summary>
        /// In the activity path this replaces the unit the caller asked for.
        /// </summary>
        public TipoValori TipoValori 
        { 
            get 
            { 
                return tipovalori; 
            }
            set 
            { 
                tipovalori = value;
                OnPropertyChanged("TipoValori"); 
            } 
        }
        public ObservableCollection< ElementiRetributivi> ElementiRetributivi
        {
            get
            {
                return elementiretributivi;
            }
            set
            {
                elementiretributivi = value;
                OnPropertyChanged("ElementiRetributivi");
            }
        }
    }
}
