/*
 * Stores the parameters of one payment term keyed by the string Codice. It has up to twelve
 * due-date slots, two date-substitution rules, fixed-instalment and VAT-instalment settings, fixed
 * and collection charges, and a link to a VAT code. It also lists the customers or suppliers,
 * internal customers, stock movements and ledger entries tied to the term. The class only holds
 * values and has no logic that works out due dates from them.
 */
using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    public class tipipagamenti
    {
        /// <summary>
        /// The four collections start empty, so callers can add to them on a new instance without a
        /// null check. A later setter can still replace any of them with null.
        /// </summary>
        public tipipagamenti()
        {
            this.clifor = new List<clifor>();
            this.clientiinterno = new List<clientiinterno>();
            this.movimentimagazzino = new List<movimentimagazzino>();
            this.primanota = new List<primanota>();
        }

        public string Codice { get; set; }
        public string Descrizione { get; set; }
        /// <summary>
        /// This is a plain int, not nullable, so an unset instance carries 0 here.
        /// </summary>
        public int IdTabTipoPagamento { get; set; }
        /// <summary>
        /// Kept as a string code, not a date; the shown code does not constrain bridator values.
        /// </summary>
        public string InizioScadenza { get; set; }
        /// <summary>
        /// There are twelve numbered slots, each pairing a nullable day count with a nullable
        /// percentage. Nothing here checks that the percentages add up to any total, that the day
        /// counts rise from slot to slot, or that the slots are filled in order.
        /// </summary>
        public Nullable<short> GiorniScadenza01 { get; set; }
        public Nullable<decimal> PercentualeScadenza01 { get; set; }
        public Nullable<short> GiorniScadenza02 { get; set; }
        public Nullable<decimal> PercentualeScadenza02 { get; set; }
        public Nullable<short> GiorniScadenza03 { get; set; }
        public Nullable<decimal> PercentualeScadenza03 { get; set; }
        public Nullable<short> GiorniScadenza04 { get; set; }
        public Nullable<decimal> PercentualeScadenza04 { get; set; }
        public Nullable<short> GiorniScadenza05 { get; set; }
        public Nullable<decimal> PercentualeScadenza05 { get; set; }
        public Nullable<short> GiorniScadenza06 { get; set; }
        public Nullable<decimal> PercentualeScadenza06 { get; set; }
        public Nullable<short> GiorniScadenza07 { get; set; }
        public Nullable<decimal> PercentualeScadenza07 { get; set; }
        public Nullable<short> GiorniScadenza08 { get; set; }
        public Nullable<decimal> PercentualeScadenza08 { get; set; }
        public Nullable<short> GiorniScadenza09 { get; set; }
        public Nullable<decimal> PercentualeScadenza09 { get; set; }
        public Nullable<short> GiorniScadenza10 { get; set; }
        public Nullable<decimal> PercentualeScadenza10 { get; set; }
        public Nullable<short> GiorniScadenza11 { get; set; }
        public Nullable<decimal> PercentualeScadenza11 { get; set; }
        public Nullable<short> GiorniScadenza12 { get; set; }
        public Nullable<decimal> PercentualeScadenza12 { get; set; }
        /// <summary>
        /// The day and VAT fields are nullable bytes, so they range from 0 to 255. The class does
        /// not limit them to real calendar days.
        /// </summary>
        public Nullable<byte> GiornoFisso { get; set; }
        public string IvaPrimaRata { get; set; }
        public string InizioScadenzaIva { get; set; }
        public Nullable<byte> GiornoScadenzaIva { get; set; }
        /// <summary>
        /// RateFisse, PrimaRataFissa and RataFissaOgni are independent nullable bytes, and the
        /// class does not check them against one another.
        /// </summary>
        public Nullable<byte> RateFisse { get; set; }
        public Nullable<byte> PrimaRataFissa { get; set; }
        public Nullable<byte> RataFissaOgni { get; set; }
        /// <summary>
        /// There are two substitution rules, 01 and 02. Each rule has from, to and replacement
        /// day-month pairs made of nullable bytes. Nothing checks that the pairs form valid dates
        /// or that the from pair comes before the to pair.
        /// </summary>
        public Nullable<byte> GiornoSostituitoDal01 { get; set; }
        public Nullable<byte> MeseSostituitoDal01 { get; set; }
        public Nullable<byte> GiornoSostituitoAl01 { get; set; }
        public Nullable<byte> MeseSostituitoAl01 { get; set; }
        public Nullable<byte> GiornoSostitutivo01 { get; set; }
        public Nullable<byte> MeseSostitutivo01 { get; set; }
        public Nullable<byte> GiornoSostituitoDal02 { get; set; }
        public Nullable<byte> MeseSostituitoDal02 { get; set; }
        public Nullable<byte> GiornoSostituitoAl02 { get; set; }
        public Nullable<byte> MeseSostituitoAl02 { get; set; }
        public Nullable<byte> GiornoSostitutivo02 { get; set; }
        public Nullable<byte> MeseSostitutivo02 { get; set; }
        /// <summary>
        /// Both charges are nullable decimals, so a missing charge shows as null rather than 0.
        /// </summary>
        public Nullable<decimal> SpeseFisse { get; set; }
        public Nullable<decimal> SpeseIncasso { get; set; }
        public string CodiceIvaIncasso { get; set; }
        public string FETipoPagamento { get; set; }
    
        /// <summary>
        /// This reference is not set by the constructor and starts null, unlike the four lists
        /// below it.
        /// </summary>
        public virtual codiciiva codiciiva { get; set; }
        public virtual List<clifor> clifor { get; set; }
        public virtual List<clientiinterno> clientiinterno { get; set; }
        public virtual List<movimentimagazzino> movimentimagazzino { get; set; }
        public virtual List<primanota> primanota { get; set; }
    }
}
