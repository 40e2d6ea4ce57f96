/*
 * Holds one company's billing settings as a flat record: a key to the company plus the amounts,
 * flags and codes that other code reads when working out its fees.
 */
namespace Libreria.Model
{
    using System;

    public class aziendeparcellazione
    {
        public int Id { get; set; }
        public short IdAzienda { get; set; }
        public string TipoFatturazione { get; set; }
        /// <summary>
        /// Each Nullable&lt;bool&gt; flag here has three states, so a reader must decide whether
        /// null counts as false, for example by testing swCalcoloSpeseStudio == true rather than
        /// reading .Value.
        /// </summary>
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
        /// CodiceEsenzioneIVA is a string code while codiciiva is the linked object; nothing in
        /// this class keeps the two in step.
        /// </summary>
        public string CodiceEsenzioneIVA { get; set; }
        public Nullable<int> IdListino { get; set; }
        public Nullable<bool> swListinoScaglioni { get; set; }
        public Nullable<bool> swDelegaUnica { get; set; }
        public Nullable<bool> swEscludiMensAggiuntive { get; set; }
    
        public virtual aziende aziende { get; set; }
        public virtual codiciiva codiciiva { get; set; }
    }
}
