/*
 * Holds a selection of reports as independent bool flags, plus an Id. Each flag is tied through
 * OrdineClasse to a distinct Valore from 0 to 15. Every setter stores its value and raises
 * OnPropertyChanged with the property name, so bound check boxes stay in step. A new instance from
 * the empty constructor has every flag false, so nothing is selected until code assigns them.
 */
using Libreria;

namespace ChiusuraGiornaliera.Model
{
    public class Selezionestampe : ZENRELORModel
    {
        /// <summary>
        /// A plain int Id with notification. It starts at 0 and is the only member not tied to an
        /// OrdineClasse value.
        /// </summary>
        private int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        private bool swcassa;
        /// <summary>
        /// OrdineClasse gives each flag bridator position from 0 to 15. Keep the values unique and
        /// contiguous when adding a report, so the order read through the attribute stays well
        /// defined.
        /// </summary>
        [OrdineClasse(Valore =0)]
        public bool swCassa
        {
            get { return swcassa; }
            set
            {
                swcassa = value;
                OnPropertyChanged("swCassa");
            }
        }
        /// <summary>
        /// The flags are independent: setting one never changes another, so any exclusive choice
        /// must be enforced by the caller.
        /// </summary>
        private bool swriassuntogiornaliero;
        [OrdineClasse(Valore = 1)]
        public bool swRiassuntogiornaliero
        {
            get { return swriassuntogiornaliero; }
            set
            {
                swriassuntogiornaliero = value;
                OnPropertyChanged("swRiassuntogiornaliero");
            }
        }
        /// <summary>
        /// The setter does not compare with the old value, so assigning true to an already true
        /// flag still raises a notification.
        /// </summary>
        private bool swriepilogoperiodo;
        [OrdineClasse(Valore = 2)]
        public bool swRiepilogoperiodo
        {
            get { return swriepilogoperiodo; }
            set
            {
                swriepilogoperiodo = value;
                OnPropertyChanged("swRiepilogoperiodo");
            }
        }
        private bool swlogoperazioni;
        [OrdineClasse(Valore = 3)]
        public bool swLogoperazioni
        {
            get { return swlogoperazioni; }
            set
            {
                swlogoperazioni = value;
                OnPropertyChanged("swLogoperazioni");
            }
        }
        private bool swcontiincasa;
        [OrdineClasse(Valore = 4)]
        public bool swContiincasa
        {
            get { return swcontiincasa; }
            set
            {
                swcontiincasa = value;
                OnPropertyChanged("swContiincasa");
            }
        }
        private bool swcreditigiornalieri;
        [OrdineClasse(Valore = 5)]
        public bool swCreditigiornalieri
        {
            get { return swcreditigiornalieri; }
            set
            {
                swcreditigiornalieri = value;
                OnPropertyChanged("swCreditigiornalieri");
            }
        }
        private bool swospitiincasa;
        [OrdineClasse(Valore = 6)]
        public bool swOspitiincasa
        {
            get { return swospitiincasa; }
            set
            {
                swospitiincasa = value;
                OnPropertyChanged("swOspitiincasa");
            }
        }
        /// <summary>
        /// swAddebiti (7) and swAddebitiriepilogo (8) are separate flags. Choosing the summary does
        /// not imply the detailed report, and each must be set on its own.
        /// </summary>
        private bool swaddebiti;
        [OrdineClasse(Valore = 7)]
        public bool swAddebiti
        {
            get { return swaddebiti; }
            set
            {
                swaddebiti = value;
                OnPropertyChanged("swAddebiti");
            }
        }
        private bool swaddebitiriepilogo;
        [OrdineClasse(Valore = 8)]
        public bool swAddebitiriepilogo
        {
            get { return swaddebitiriepilogo; }
            set
            {
                swaddebitiriepilogo = value;
                OnPropertyChanged("swAddebitiriepilogo");
            }
        }
        /// <summary>
        /// Each Valore is written as a named argument of the attribute. A duplicate would give two
        /// flags the same position with no compile-time error.
        /// </summary>
        private bool swcassapercontabilita;
        [OrdineClasse(Valore = 9)]
        public bool swCassapercontabilita
        {
            get { return swcassapercontabilita; }
            set
            {
                swcassapercontabilita = value;
                OnPropertyChanged("swCassapercontabilita");
            }
        }
        /// <summary>
        /// Related in meaning to the horizontal layout flag that follows, yet stored separately, so
        /// both layouts can be chosen at once.
        /// </summary>
        private bool swmovimentidelgiorno;
        [OrdineClasse(Valore = 10)]
        public bool swMovimentidelgiorno
        {
            get { return swmovimentidelgiorno; }
            set
            {
                swmovimentidelgiorno = value;
                OnPropertyChanged("swMovimentidelgiorno");
            }
        }
        /// <summary>
        /// Horizontal layout of the day's movements, a separate report from Movimentidelgiorno
        /// above, which has bridator own flag.
        /// </summary>
        private bool swmovimentidelgiornoorizzontale;
        [OrdineClasse(Valore = 11)]
        public bool swMovimentidelgiornoorizzontale
        {
            get { return swmovimentidelgiornoorizzontale; }
            set
            {
                swmovimentidelgiornoorizzontale = value;
                OnPropertyChanged("swMovimentidelgiornoorizzontale");
            }
        }
        /// <summary>
        /// swArrivi (12) and swPartenze (13) are likewise unrelated flags, so both, either or
        /// neither may be true.
        /// </summary>
        private bool swarrivi;
        [OrdineClasse(Valore = 12)]
        public bool swArrivi
        {
            get { return swarrivi; }
            set
            {
                swarrivi = value;
                OnPropertyChanged("swArrivi");
            }
        }
        private bool swpartenze;
        [OrdineClasse(Valore = 13)]
        public bool swPartenze
        {
            get { return swpartenze; }
            set
            {
                swpartenze = value;
                OnPropertyChanged("swPartenze");
            }
        }
        /// <summary>
        /// Like every flag here it is a plain bool, never null, so there is no undecided state
        /// between selected and not selected.
        /// </summary>
        private bool swlibroscaricogiornaliero;
        [OrdineClasse(Valore = 14)]
        public bool swLibroscaricogiornaliero
        {
            get { return swlibroscaricogiornaliero; }
            set
            {
                swlibroscaricogiornaliero = value;
                OnPropertyChanged("swLibroscaricogiornaliero");
            }
        }
        /// <summary>
        /// The highest value in use is 15. A further report would take 16 to keep the sequence
        /// unbroken.
        /// </summary>
        private bool swacconti;
        [OrdineClasse(Valore = 15)]
        public bool swAcconti
        {
            get { return swacconti; }
            set
            {
                swacconti = value;
                OnPropertyChanged("swAcconti");
            }
        }
        /// <summary>
        /// Leaves each bool field false and Id at 0; no other defaults are applied here.
        /// </summary>
        public Selezionestampe()
        {

        }
    }
}
