/*
 * Describes one tax line of a delegation as a flat set of values that can be bound, each setter
 * raising OnPropertyChanged with the property's name. It does no computing or validation of its
 * own. It keeps the debit and the credit as two separate decimal amounts, and it carries a nested
 * Tributi list and two plain position numbers that raise no change notices.
 */
using Libreria;
using System.Collections.ObjectModel;

namespace Deleghe.Model
{
    /// <summary>
    /// Setters compare nothing before notifying, so assigning an unchanged value still raises
    /// OnPropertyChanged.
    /// </summary>
    public class DelegheTributi : ZENRELORModel
    {
        private string tipo;
        public string Tipo
        {
            get { return tipo; }
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }


        private string codice;
        public string Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        /// <summary>
        /// Nullable so that a line with no Ente can be told apart from one whose Ente is 0.
        /// </summary>
        private int? ente;
        public int? Ente
        {
            get { return ente; }
            set
            {
                ente = value;
                OnPropertyChanged("Ente");
            }
        }

        private string sederegione;
        public string SedeRegione
        {
            get { return sederegione; }
            set
            {
                sederegione = value;
                OnPropertyChanged("SedeRegione");
            }
        }

        private string matricola;
        public string Matricola
        {
            get { return matricola; }
            set
            {
                matricola = value;
                OnPropertyChanged("Matricola");
            }
        }

        /// <summary>
        /// Both period bounds are held as strings. Nothing here parses them or checks that
        /// PeriodoDa comes before PeriodoA.
        /// </summary>
        private string periododa;
        public string PeriodoDa
        {
            get { return periododa; }
            set
            {
                periododa = value;
                OnPropertyChanged("PeriodoDa");
            }
        }

        private string periodoa;
        public string PeriodoA
        {
            get { return periodoa; }
            set
            {
                periodoa = value;
                OnPropertyChanged("PeriodoA");
            }
        }

        /// <summary>
        /// NumeroRata and NumeroRate are independent nullable values. Nothing in this class relates
        /// one to the other.
        /// </summary>
        private int? numerorata;
        public int? NumeroRata
        {
            get { return numerorata; }
            set
            {
                numerorata = value;
                OnPropertyChanged("NumeroRata");
            }
        }

        private int? numerorate;
        public int? NumeroRate
        {
            get { return numerorate; }
            set
            {
                numerorate = value;
                OnPropertyChanged("NumeroRate");
            }
        }

        /// <summary>
        /// Debito and Credito are separate non-nullable amounts, so an unset one reads as 0 rather
        /// than null.
        /// </summary>
        private decimal debito;
        public decimal Debito
        {
            get { return debito; }
            set
            {
                debito = value;
                OnPropertyChanged("Debito");
            }
        }

        private decimal credito;
        public decimal Credito
        {
            get { return credito; }
            set
            {
                credito = value;
                OnPropertyChanged("Credito");
            }
        }

        private int? numerodelega;
        public int? NumeroDelega
        {
            get { return numerodelega; }
            set
            {
                numerodelega = value;
                OnPropertyChanged("NumeroDelega");
            }
        }

        private int? numeroimmobili;
        public int? NumeroImmobili
        {
            get { return numeroimmobili; }
            set
            {
                numeroimmobili = value;
                OnPropertyChanged("NumeroImmobili");
            }
        }

        /// <summary>
        /// The nullable flags have three states: null for unset, and true or false.
        /// </summary>
        private bool? swravvedimento;
        public bool? swRavvedimento
        {
            get { return swravvedimento; }
            set
            {
                swravvedimento = value;
                OnPropertyChanged("swRavvedimento");
            }
        }

        private bool? swimmobilivariati;
        public bool? swImmobiliVariati
        {
            get { return swimmobilivariati; }
            set
            {
                swimmobilivariati = value;
                OnPropertyChanged("swImmobilivariati");
            }
        }

        private bool? swacconto;
        public bool? swAcconto
        {
            get { return swacconto; }
            set
            {
                swacconto = value;
                OnPropertyChanged("swAcconto");
            }
        }

        private bool? swsaldo;
        public bool? swSaldo
        {
            get { return swsaldo; }
            set
            {
                swsaldo = value;
                OnPropertyChanged("swSaldo");
            }
        }

        /// <summary>
        /// This per-line amount is what Deleghe.DetrazioneIci sums when rows of type "EL" carry it
        /// in its Tributi list.
        /// </summary>
        private decimal? detrazioneabitazione;
        public decimal? DetrazioneAbitazione
        {
            get { return detrazioneabitazione; }
            set
            {
                detrazioneabitazione = value;
                OnPropertyChanged("DetrazioneAbitazione");
            }
        }

        private string codicefiscalecommittente;
        public string CodiceFiscaleCommittente
        {
            get { return codicefiscalecommittente; }
            set
            {
                codicefiscalecommittente = value;
                OnPropertyChanged("CodiceFiscaleCommittente");
            }
        }

        private string codiceufficio;
        /// <summary>
        /// The same LunghezzaMax values as the matching Deleghe properties (3 and 11) are declared
        /// here. This class does not check them.
        /// </summary>
        [LunghezzaMax(3)]
        public string CodiceUfficio
        {
            get { return codiceufficio; }
            set
            {
                codiceufficio = value;
                OnPropertyChanged("CodiceUfficio");
            }
        }

        private string codiceatto;
        [LunghezzaMax(11)]
        public string CodiceAtto
        {
            get { return codiceatto; }
            set
            {
                codiceatto = value;
                OnPropertyChanged("CodiceAtto");
            }
        }

        /// <summary>
        /// Auto-properties with no notification. Replacing this list or changing NrDelega or NrRigo
        /// tells no bound view.
        /// </summary>
        public ObservableCollection<Tributi> Tributi { get; set; }

        public int NrDelega { get; set; }
        public int NrRigo { get; set; }
    }
}
