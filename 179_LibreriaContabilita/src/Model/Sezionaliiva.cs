namespace LibreriaContabilita.Model
{
    /// <summary>
    /// Plain VAT register section. It has no change notification, so bound screens will not see
    /// updates made in code after binding.
    /// </summary>
    public class Sezionaliiva
    {

        public int Id { get; set; }

        public string RegistroIVA { get; set; }

        public int Sezionale { get; set; }

        /// <summary>
        /// Nullable flags: null means "not set" and is distinct from false.
        /// </summary>
        public bool? swIntraAcquisti { get; set; }

        public bool? swIntraVendite { get; set; }

        public bool? swAgricolturaVendite { get; set; }// agricoltura normale

        public bool? swAgricolturaConfSoci { get; set; }

        public bool? swAgricolturaConfTerzi { get; set; }

        public bool? swIvaPerCassa { get; set; }

        public bool? swSospensioneImposta { get; set; }

        public bool? swBeniUsati { get; set; }

        public bool? swNumerazioneProtocollo { get; set; }


        /// <summary>
        /// Free text with no length or value check in this class.
        /// </summary>
        public string TipoSezionaleCorrispettivi { get; set; }

        /// <summary>
        /// Per il momento lo uso solo per tutti quei record che hanno funzioni di override, percio sono non rilevanti ai fini della contabilizzazione
        /// </summary>
        public string Descrizione { get; set; }

        /// <summary>
        /// colonna di testata presente perchè il modello non permette di farlo
        /// i codici causale vengono presi dal modello contabile
        /// </summary>
        public int? IdCausaleCorrispettivi { get; set; }

        /// <summary>
        /// colonna di testata presente perchè il modello non permette di farlo
        /// i codici causale vengono presi dal modello contabile
        /// </summary>
        public int? IdCausaleIncassoCorrispettivi { get; set; }

        /// <summary>
        /// Nullable, like the other switches. Callers must choose a default for null.
        /// </summary>
        public bool? swContabilizzazioneGiornoCorrispettivi { get; set; }

        /// <summary>
        /// Colonna di testata presente perchè il modello contabile non permette di farlo
        /// </summary>
        public int? IdCentroCosto { get; set; }

        /// <summary>
        /// Colonna di testata presente perchè il modello contabile non permette di farlo
        /// </summary>
        public int? IdAppaltoCommessa { get; set; }

        /// <summary>
        /// Colonna di testata presente perchè il modello contabile non permette di farlo
        /// </summary>
        public int? IdCantiere { get; set; }

        /// <summary>
        /// Kept as free text. Bridator allowed values are not enforced here.
        /// </summary>
        public string IvaCassaTipoSezionale { get; set; }


    }

}
