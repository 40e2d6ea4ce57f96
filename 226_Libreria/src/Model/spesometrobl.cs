/*
 * Counterparty row for the BL section, keyed by IdSpesometro and IdClifor, with three nullable
 * switches and nullable amounts split into Attive and Passive sides, their Note amounts,
 * Provenienza and a module number.
 */
using System;

namespace Libreria.Model
{
    public class spesometrobl
    {
        public int Id { get; set; }
        public int IdSpesometro { get; set; }
        public int IdClifor { get; set; }
        /// <summary>
        /// These three switches pair by name with the three BL counts in spesometrota; nothing here
        /// stops more than one of them being true.
        /// </summary>
        public Nullable<bool> swBlackList { get; set; }
        public Nullable<bool> swNonResidente { get; set; }
        public Nullable<bool> swAcquistiNonResidente { get; set; }
        /// <summary>
        /// Amounts are nullable decimals, and adding a null one with + yields null, so totals over
        /// rows need GetValueOrDefault or a null check.
        /// </summary>
        public Nullable<decimal> AttiveImporto { get; set; }
        public Nullable<decimal> AttiveImposta { get; set; }
        public Nullable<decimal> AttiveCessioneImporto { get; set; }
        public Nullable<decimal> AttivePrestazioniImporto { get; set; }
        public Nullable<decimal> AttiveNoteImporto { get; set; }
        public Nullable<decimal> AttiveNoteImposta { get; set; }
        public Nullable<decimal> PassiveImporto { get; set; }
        public Nullable<decimal> PassiveImposta { get; set; }
        public Nullable<decimal> PassiveNonSoggettoIva { get; set; }
        public Nullable<decimal> PassiveNoteImporto { get; set; }
        public Nullable<decimal> PassiveNoteImposta { get; set; }
        public string Provenienza { get; set; }
        public Nullable<int> NumeroModulo { get; set; }

        public virtual spesometro spesometro { get; set; }
        public virtual clifor clifor { get; set; }
    }
}
