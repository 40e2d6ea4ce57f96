/*
 * Holds one work-time code as a bindable model. It carries a short Codice and a Descrizione, two
 * entry/exit time pairs, and a positive tolerance, negative tolerance and rounding value for each
 * of those four times. It also holds OreLavorate, OreIntervallo, the Differibilita and
 * Straordinario minute values, and the sw flags. CodiciOrarioProvider fills it from the database,
 * saves it back, and writes the generated Id into it after a save. The setters store any value
 * exactly as given; the attributes on the properties are the only limits declared here, and
 * nothing in this class applies them.
 */
using System;
using Libreria.Model;
using Libreria;

namespace CodiciOrario.Model
{
    /// <summary>
    /// Bindable work-time code record. Every setter raises OnPropertyChanged with the exact
    /// property name, so a renamed property must have bridator string renamed too or bound views stop
    /// refreshing.
    /// </summary>
    public class GpCodiciOrario : ZENRELORModel
    {
        /// <summary>
        /// Backing fields are private and are touched only by their own properties, so each change
        /// made through this class goes through a setter that raises the change notice.
        /// </summary>
        private int id;
        private string codice;
        private string descrizione;
        /// <summary>
        /// Nullable times, so an entry or exit left empty is stored as null and not as
        /// TimeSpan.Zero.
        /// </summary>
        private TimeSpan? oraingresso1;
        private TimeSpan? orauscita1;
        private TimeSpan? oraingresso2;
        private TimeSpan? orauscita2;
        /// <summary>
        /// Three values for each time, positive tolerance, negative tolerance and rounding,
        /// repeated for Ingresso1, Uscita1, Ingresso2 and Uscita2, which makes twelve fields in
        /// all.
        /// </summary>
        private int? tolleranzapositivaingresso1;
        private int? tolleranzanegativaingresso1;
        private int? arrotondamentoingresso1;
        private int? tolleranzapositivauscita1;
        private int? tolleranzanegativauscita1;
        private int? arrotondamentouscita1;
        private int? tolleranzapositivaingresso2;
        private int? tolleranzanegativaingresso2;
        private int? arrotondamentoingresso2;
        private int? tolleranzapositivauscita2;
        private int? tolleranzanegativauscita2;
        private int? arrotondamentouscita2;
        private TimeSpan? orelavorate;
        private TimeSpan? oreintervallo;
        /// <summary>
        /// bool? has three states: true, false, and null when no choice has been made.
        /// </summary>
        private bool? swdifferibilita;
        private int? differibilitaminutiminimi;
        private int? differibilitaminutimassimi;
        private int? straordinariominutiminimi;
        private int? straordinariominutiarrotondamento;
        private string verificaorarioalternativo;
        private bool? swarrotondamentoperdifetto;
        private bool? swscissionenotturno;

        /// <summary>
        /// After AggiornaCodiceOrario saves, the provider assigns the database Id here; this raises
        /// a notice for Id even on an update, where the value does not change.
        /// </summary>
        public int Id
        {
            get
            {
                return id;
            }
            
            // Every assignment raises the notice, even when the new value equals the old one,
            // because no setter compares values before storing.
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        /// <summary>
        /// The setter keeps the value as given and does not change case, trim or check length.
        /// GetListaGPCodiciOrario sorts on Codice.Length, so a null here makes that sort throw.
        /// </summary>
        [LunghezzaMax(3)]
        [ToUpper(true)]
        public string Codice 
        {
			get 
			{ 
				return codice; 
			}
			set 
			{
                    codice = value; 
                OnPropertyChanged("Codice"); 
			}
		}
        /// <summary>
        /// As with Codice, the setter does not check the length attribute, so a text longer than 30
        /// characters is kept unchanged.
        /// </summary>
        [LunghezzaMax(30)]
        public string Descrizione
        {
            get
            {
                return descrizione;
            }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }
        /// <summary>
        /// The setters do not check that OraUscita1 comes after OraIngresso1, or that the second
        /// pair follows the first; times in any order are stored.
        /// </summary>
        public TimeSpan? OraIngresso1
        {
            get
            {
                return oraingresso1;
            }
            set
            {
                oraingresso1 = value;
                OnPropertyChanged("OraIngresso1");
            }
        }

        public TimeSpan? OraUscita1
        {
            get
            {
                return orauscita1;
            }
            set
            {
                orauscita1 = value;
                OnPropertyChanged("OraUscita1");
            }
        }
 
        /// <summary>
        /// The second pair is independent of the first, and a null here stays null.
        /// </summary>
        public TimeSpan? OraIngresso2 
        {
			get 
			{ 
				return oraingresso2; 
			}
			set 
			{
                    oraingresso2 = value; 
                OnPropertyChanged("OraIngresso2"); 
			}
		}
        public TimeSpan? OraUscita2
        {
            get
            {
                return orauscita2;
            }
            set
            {
                orauscita2 = value;
                OnPropertyChanged("OraUscita2");
            }
        }
        /// <summary>
        /// Each tolerance and rounding value carries CifreIntere(3), yet the setter accepts any
        /// int, including negatives and numbers with more than three digits.
        /// </summary>
        [CifreIntere(3)]
        public int? TolleranzaPositivaIngresso1
        {
            get
            {
                return tolleranzapositivaingresso1;
            }
            set
            {
                tolleranzapositivaingresso1 = value;
                OnPropertyChanged("TolleranzaPositivaIngresso1");
            }
        }
        [CifreIntere(3)]
        public int? TolleranzaNegativaIngresso1
        {
            get
            {
                return tolleranzanegativaingresso1;
            }
            set
            {
                tolleranzanegativaingresso1 = value;
                OnPropertyChanged("TolleranzaNegativaIngresso1");
            }
        }
        [CifreIntere(3)]
        public int? ArrotondamentoIngresso1
        {
            get
            {
                return arrotondamentoingresso1;
            }
            set
            {
                arrotondamentoingresso1 = value;
                OnPropertyChanged("ArrotondamentoIngresso1");
            }
        }

        [CifreIntere(3)]
        public int? TolleranzaPositivaUscita1
        {
            get
            {
                return tolleranzapositivauscita1;
            }
            set
            {
                tolleranzapositivauscita1 = value;
                OnPropertyChanged("TolleranzaPositivaUscita1");
            }
        }
        [CifreIntere(3)]
        public int? TolleranzaNegativaUscita1
        {
            get
            {
                return tolleranzanegativauscita1;
            }
            set
            {
                tolleranzanegativauscita1 = value;
                OnPropertyChanged("TolleranzaNegativaUscita1");
            }
        }
        [CifreIntere(3)]
        public int? ArrotondamentoUscita1
        {
            get
            {
                return arrotondamentouscita1;
            }
            set
            {
                arrotondamentouscita1 = value;
                OnPropertyChanged("ArrotondamentoUscita1");
            }
        }
        [CifreIntere(3)]
        public int? TolleranzaPositivaIngresso2
        {
            get
            {
                return tolleranzapositivaingresso2;
            }
            set
            {
                tolleranzapositivaingresso2 = value;
                OnPropertyChanged("TolleranzaPositivaIngresso2");
            }
        }
        [CifreIntere(3)]
        public int? TolleranzaNegativaIngresso2
        {
            get
            {
                return tolleranzanegativaingresso2;
            }
            set
            {
                tolleranzanegativaingresso2 = value;
                OnPropertyChanged("TolleranzaNegativaIngresso2");
            }
        }
        [CifreIntere(3)]
        public int? ArrotondamentoIngresso2
        {
            get
            {
                return arrotondamentoingresso2;
            }
            set
            {
                arrotondamentoingresso2 = value;
                OnPropertyChanged("ArrotondamentoIngresso2");
            }
        }

        [CifreIntere(3)]
        public int? TolleranzaPositivaUscita2
        {
            get
            {
                return tolleranzapositivauscita2;
            }
            set
            {
                tolleranzapositivauscita2 = value;
                OnPropertyChanged("TolleranzaPositivaUscita2");
            }
        }
        [CifreIntere(3)]
        public int? TolleranzaNegativaUscita2
        {
            get
            {
                return tolleranzanegativauscita2;
            }
            set
            {
                tolleranzanegativauscita2 = value;
                OnPropertyChanged("TolleranzaNegativaUscita2");
            }
        }
        [CifreIntere(3)]
        public int? ArrotondamentoUscita2
        {
            get
            {
                return arrotondamentouscita2;
            }
            set
            {
                arrotondamentouscita2 = value;
                OnPropertyChanged("ArrotondamentoUscita2");
            }
        }

        /// <summary>
        /// Nothing here derives OreLavorate or OreIntervallo from the entry and exit times, so the
        /// stored durations can differ from them.
        /// </summary>
        public TimeSpan? OreLavorate
        {
            get
            {
                return orelavorate;
            }
            set
            {
                orelavorate = value;
                OnPropertyChanged("OreLavorate");
            }
        }
        public TimeSpan? OreIntervallo
        {
            get
            {
                return oreintervallo;
            }
            set
            {
                oreintervallo = value;
                OnPropertyChanged("OreIntervallo");
            }
        }
        /// <summary>
        /// The notice name keeps the lowercase sw prefix, "swDifferibilita", and must match the
        /// property name exactly.
        /// </summary>
        public bool? swDifferibilita
        {
            get
            {
                return swdifferibilita;
            }
            set
            {
                swdifferibilita = value;
                OnPropertyChanged("swDifferibilita");
            }
        }
        /// <summary>
        /// No rule ties this value to DifferibilitaMinutiMassimi, so a minimum above the maximum is
        /// stored unchanged.
        /// </summary>
        [CifreIntere(3)]
        public int? DifferibilitaMinutiMinimi
        {
            get
            {
                return differibilitaminutiminimi;
            }
            set
            {
                differibilitaminutiminimi = value;
                OnPropertyChanged("DifferibilitaMinutiMinimi");
            }
        }
        
        [CifreIntere(3)]
        public int? DifferibilitaMinutiMassimi
        {
            get
            {
                return differibilitaminutimassimi;
            }
            set
            {
                differibilitaminutimassimi = value;
                OnPropertyChanged("DifferibilitaMinutiMassimi");
            }
        }
        /// <summary>
        /// As with the Differibilita values, the setters do not relate the Straordinario minimum to
        /// the rounding value.
        /// </summary>
        [CifreIntere(3)]
        public int? StraordinarioMinutiMinimi
        {
            get
            {
                return straordinariominutiminimi;
            }
            set
            {
                straordinariominutiminimi = value;
                OnPropertyChanged("StraordinarioMinutiMinimi");
            }
        }
        [CifreIntere(3)]
        public int? StraordinarioMinutiArrotondamento
        {
            get
            {
                return straordinariominutiarrotondamento;
            }
            set
            {
                straordinariominutiarrotondamento = value;
                OnPropertyChanged("StraordinarioMinutiArrotondamento");
            }
        }
        /// <summary>
        /// It carries LunghezzaMax(1), but this setter accepts a string of any length, or null.
        /// </summary>
        [LunghezzaMax(1)]
        public string VerificaOrarioAlternativo
        {
            get
            {
                return verificaorarioalternativo;
            }
            set
            {
                verificaorarioalternativo = value;
                OnPropertyChanged("VerificaOrarioAlternativo");
            }
        }
        /// <summary>
        /// A null here is kept separate from false; the model does not pick a default.
        /// </summary>
        public bool? swArrotondamentoPerDifetto
        {
            get
            {
                return swarrotondamentoperdifetto;
            }
            set
            {
                swarrotondamentoperdifetto = value;
                OnPropertyChanged("swArrotondamentoPerDifetto");
            }
        }
        public bool? swScissioneNotturno
        {
            get
            {
                return swscissionenotturno;
            }
            set
            {
                swscissionenotturno = value;
                OnPropertyChanged("swScissioneNotturno");
            }
        }
    }
}
