/*
 * Holds a customer or supplier's export settings: a numeric code, payment and sector strings, and
 * nullable flags in which null stays distinct from false. Primanota and Primanotaconti each hold
 * one as Cliente.
 */
using Libreria;

namespace Primanota
{
    namespace Model
    {
        public class CliforExport
        {
            public int Codice { get; set; }
            public string CondizionePagamento { get; set; }
            public string SettoreAttivita { get; set; }
            public string TipoBlackList { get; set; }
            public bool? swSchedaRiepilogativa { get; set; }
            public bool? swSpesometro { get; set; }
            public bool? swSplitPayment { get; set; }
            public bool? swInvioDatiFatture { get; set; }
        }
    }
}
