/*
 * A schedule definition with up to two in/out pairs stored as nullable TimeSpan times. Each time
 * has its own tolerance and rounding, stored as nullable ints, and there are optional overtime and
 * differibilita limits. Four related collections hang off it, and the constructor starts each of
 * them empty.
 */
using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    public class gpcodiciorario
    {
        /// <summary>
        /// All four lists start empty, so callers can add rows to a new instance at once; any
        /// setter can still swap a list out.
        /// </summary>
        public gpcodiciorario()
        {
            this.gpcodiciorariodettaglio = new List<gpcodiciorariodettaglio>();
            this.gpturni = new List<gpturni>();
            this.gprapportilavoro = new List<gprapportilavoro>();
            this.gpdatigiornalieri = new List<gpdatigiornalieri>();
        }
    
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        /// <summary>
        /// Both in/out pairs are nullable, so a schedule with a single block leaves OraIngresso2
        /// and OraUscita2 null. A TimeSpan of 8 hours 30 minutes reads as 08:30 when used as a time
        /// of day.
        /// </summary>
        public Nullable<System.TimeSpan> OraIngresso1 { get; set; }
        public Nullable<System.TimeSpan> OraUscita1 { get; set; }
        public Nullable<System.TimeSpan> OraIngresso2 { get; set; }
        public Nullable<System.TimeSpan> OraUscita2 { get; set; }
        /// <summary>
        /// Tolerance and rounding are int values, kept apart from the TimeSpan times; each pair has
        /// bridator own positive and negative tolerance.
        /// </summary>
        public Nullable<int> TolleranzaPositivaIngresso1 { get; set; }
        public Nullable<int> TolleranzaNegativaIngresso1 { get; set; }
        public Nullable<int> ArrotondamentoIngresso1 { get; set; }
        public Nullable<int> TolleranzaPositivaUscita1 { get; set; }
        public Nullable<int> TolleranzaNegativaUscita1 { get; set; }
        public Nullable<int> ArrotondamentoUscita1 { get; set; }
        public Nullable<int> TolleranzaPositivaIngresso2 { get; set; }
        public Nullable<int> TolleranzaNegativaIngresso2 { get; set; }
        public Nullable<int> ArrotondamentoIngresso2 { get; set; }
        public Nullable<int> TolleranzaPositivaUscita2 { get; set; }
        public Nullable<int> TolleranzaNegativaUscita2 { get; set; }
        public Nullable<int> ArrotondamentoUscita2 { get; set; }
        /// <summary>
        /// OreLavorate and OreIntervallo are TimeSpan durations, unlike the int minute settings, so
        /// combining them needs a conversion such as TimeSpan.FromMinutes.
        /// </summary>
        public Nullable<System.TimeSpan> OreLavorate { get; set; }
        public Nullable<System.TimeSpan> OreIntervallo { get; set; }
        public Nullable<bool> swDifferibilita { get; set; }
        /// <summary>
        /// DifferibilitaMinutiMinimi and DifferibilitaMinutiMassimi are separate nullable ints, and
        /// nothing here keeps the minimum at or below the maximum.
        /// </summary>
        public Nullable<int> DifferibilitaMinutiMinimi { get; set; }
        public Nullable<int> DifferibilitaMinutiMassimi { get; set; }
        /// <summary>
        /// StraordinarioMinutiMinimi and StraordinarioMinutiArrotondamento are independent nullable
        /// ints, and null leaves each setting unset.
        /// </summary>
        public Nullable<int> StraordinarioMinutiMinimi { get; set; }
        public Nullable<int> StraordinarioMinutiArrotondamento { get; set; }
        /// <summary>
        /// VerificaOrarioAlternativo is a string, not a flag, unlike the sw members around it.
        /// </summary>
        public string VerificaOrarioAlternativo { get; set; }
        public Nullable<bool> swArrotondamentoPerDifetto { get; set; }
        public Nullable<bool> swScissioneNotturno { get; set; }
    
        public virtual List<gpcodiciorariodettaglio> gpcodiciorariodettaglio { get; set; }
        public virtual List<gpturni> gpturni { get; set; }
        public virtual List<gprapportilavoro> gprapportilavoro { get; set; }
        public virtual List<gpdatigiornalieri> gpdatigiornalieri { get; set; }
    }
}
