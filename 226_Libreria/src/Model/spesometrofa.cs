/*
 * Aggregate row per counterparty for the FA section, holding nullable operation counts and Attive
 * and Passive totals with their IvaNonEsposta and Note amounts, plus Provenienza and a module
 * number.
 */
using System;

namespace Libreria.Model
{
    public class spesometrofa
    {
        public int Id { get; set; }
        public int IdSpesometro { get; set; }
        public int IdClifor { get; set; }
        public Nullable<bool> swDocumentoRiepilogativo { get; set; }
        /// <summary>
        /// Counts are nullable ints, so null and zero are different values and code summing them
        /// must pick how null counts.
        /// </summary>
        public Nullable<int> NumeroOperazioniAttive { get; set; }
        public Nullable<int> NumeroOperazioniPassive { get; set; }
        public string NoleggioLeasing { get; set; }
        public Nullable<decimal> AttiveTotaleOperazioni { get; set; }
        public Nullable<decimal> AttiveTotaleImposta { get; set; }
        public Nullable<decimal> AttiveOperazioniIvaNonEsposta { get; set; }
        /// <summary>
        /// Attive note fields end in Debito and Passive ones in Credito, so code mapping one side
        /// onto the other cannot reuse the same member names.
        /// </summary>
        public Nullable<decimal> AttiveNoteVariazioneDebito { get; set; }
        public Nullable<decimal> AttiveImpostaNoteVariazioneDebito { get; set; }
        public Nullable<decimal> PassiveTotaleOperazioni { get; set; }
        public Nullable<decimal> PassiveTotaleImposta { get; set; }
        public Nullable<decimal> PassiveOperazioniIvaNonEsposta { get; set; }
        public Nullable<decimal> PassiveNoteVariazioneCredito { get; set; }
        public Nullable<decimal> PassiveImpostaNoteVariazioneCredito { get; set; }
        public string Provenienza { get; set; }
        public Nullable<int> NumeroModulo { get; set; }

        public virtual spesometro spesometro { get; set; }
        public virtual clifor clifor { get; set; }
    }
}
