using System;
using Libreria;

namespace Aziende.Model
    {
    /// <summary>
    /// A company's billing settings (aziendeparcellazione), copied to and from the row by
    /// property name.
    /// </summary>
    public class Aziendeparcellazione : ZENRELORModel
        {
        public int Id { get; set; }
        public short IdAzienda { get; set; }
        public string TipoFatturazione { get; set; }
        public Nullable<bool> swCalcoloSpeseStudio { get; set; }
        public Nullable<decimal> CompensoForfettario { get; set; }
        public string DescrizioneCompenso { get; set; }
        public Nullable<decimal> CompensoMovimentiContabili { get; set; }
        public Nullable<decimal> CompensoMovimentiIVA { get; set; }
        public Nullable<decimal> CompensoCedolinoPaga { get; set; }
        public Nullable<decimal> CompensoDelega { get; set; }
        public Nullable<decimal> CompensoFattureEmesse { get; set; }
        public Nullable<bool> swEscludiRitenutaAcconto { get; set; }
        /// <summary>
        /// The flag as the ids of TipiRitenutaAcconto: 2 for none, 0 for false, 1 for true.
        /// </summary>
        public int TipoRitenutaAcconto
            {
            get { return swEscludiRitenutaAcconto == null ? 2 : swEscludiRitenutaAcconto.Value ? 1 : 0; }
            set { swEscludiRitenutaAcconto = value == 2 ? null : value == 1; }
            }
        public string CodiceEsenzioneIVA { get; set; }
        public Nullable<int> IdListino { get; set; }
        public Nullable<bool> swListinoScaglioni { get; set; }
        public Nullable<bool> swDelegaUnica { get; set; }
        public Nullable<bool> swEscludiMensAggiuntive { get; set; }
        }
    }
