/*
 * Carries article fields and deposit fields together as plain settable properties with no logic or
 * checks, followed by decimal quantity and value pairs grouped as Iniziale, the Carichi family,
 * the Scarichi family and Esistenza.
 */
namespace MovimentazioneArticoli.Model
{
    public class ListaStampa
    {
        public int IdArticolo { get; set; }
        public string Codice { get; set; }
        public string Produttore { get; set; }
        public string Descrizione { get; set; }
        public int IdDeposito { get; set; }
        public string Deposito { get; set; }
        public string UnitaMisura { get; set; }
        public string GruppoMerceologico { get; set; }

        /// <summary>
        /// Each bucket is a pair of decimals, one quantity and one value, which stay zero until
        /// set, while the string fields above stay null.
        /// </summary>
        public decimal InizialeQuantita { get; set; }
        public decimal InizialeValore { get; set; }

        public decimal CarichiQuantita { get; set; }
        public decimal CarichiValore { get; set; }
        public decimal CarichiInterniQuantita { get; set; }
        public decimal CarichiInterniValore { get; set; }
        public decimal CarichiPassaggiQuantita { get; set; }
        public decimal CarichiPassaggiValore { get; set; }
        public decimal RientroQuantita { get; set; }
        public decimal RientroValore { get; set; }
        public decimal ResoClienteQuantita { get; set; }
        public decimal ResoClienteValore { get; set; }

        public decimal ScarichiQuantita { get; set; }
        public decimal ScarichiValore { get; set; }
        public decimal ScarichiInterniQuantita { get; set; }
        public decimal ScarichiInterniValore { get; set; }
        public decimal ScarichiPassaggiQuantita { get; set; }
        public decimal ScarichiPassaggiValore { get; set; }
        public decimal ResoFornitoreQuantita { get; set; }
        public decimal ResoFornitoreValore { get; set; }

        /// <summary>
        /// Esistenza is stored like the other pairs and is never computed from them here, so
        /// whoever fills the object must set it.
        /// </summary>
        public decimal EsistenzaQuantita { get; set; }
        public decimal EsistenzaValore { get; set; }

        public ListaStampa()
        {
        }
    }
}
