/*
 * A daily record for one rapportilavoro and DataOdierna. Each of the two in/out slots is held
 * twice, once as Timbratura and once as Calcolata, alongside a non-null swAnomalia and a set of
 * nullable TimeSpan hour totals split by category. The schedule is the optional gpcodiciorario
 * link, and detail rows live in a list that the constructor starts empty.
 */
using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    public class gpdatigiornalieri
    {
        /// <summary>
        /// Starting the detail list empty lets rows be added to a new day before it is stored.
        /// </summary>
        public gpdatigiornalieri()
        {
            this.gpdatigiornalieridettaglio = new List<gpdatigiornalieridettaglio>();
        }
    
        public int Id { get; set; }
        public int IdRapportiLavoro { get; set; }
        public System.DateTime DataOdierna { get; set; }
        public Nullable<int> IdGPCodiciOrario { get; set; }
        /// <summary>
        /// The Timbratura and Calcolata values of each slot are separate members, so setting one
        /// leaves the other unchanged. Both are nullable, so a slot can be entirely empty.
        /// </summary>
        public Nullable<System.TimeSpan> OraIngressoTimbratura1 { get; set; }
        public Nullable<System.TimeSpan> OraIngressoCalcolata1 { get; set; }
        public Nullable<System.TimeSpan> OraUscitaTimbratura1 { get; set; }
        public Nullable<System.TimeSpan> OraUscitaCalcolata1 { get; set; }
        public Nullable<System.TimeSpan> OraIngressoTimbratura2 { get; set; }
        public Nullable<System.TimeSpan> OraIngressoCalcolata2 { get; set; }
        public Nullable<System.TimeSpan> OraUscitaTimbratura2 { get; set; }
        public Nullable<System.TimeSpan> OraUscitaCalcolata2 { get; set; }
        /// <summary>
        /// swAnomalia is a plain bool, unlike the Nullable sw flags elsewhere, so it is false on a
        /// new instance and never null.
        /// </summary>
        public bool swAnomalia { get; set; }
        /// <summary>
        /// Hour totals are nullable TimeSpan values, and adding a null one makes the sum null.
        /// Replacing null with TimeSpan.Zero first avoids that.
        /// </summary>
        public Nullable<System.TimeSpan> OreLavorate { get; set; }
        public Nullable<System.TimeSpan> OreStraordinario { get; set; }
        public Nullable<System.TimeSpan> OreFestive { get; set; }
        public Nullable<System.TimeSpan> OreNotturnoFestive { get; set; }
        public Nullable<System.TimeSpan> OreStraordinarioFestive { get; set; }
        public Nullable<System.TimeSpan> OreStraordinarioFestiveNotturno { get; set; }
        public Nullable<System.TimeSpan> OreStraordinarioNotturno { get; set; }
        public Nullable<System.TimeSpan> OreNotturno { get; set; }
        /// <summary>
        /// Each Successivo total sits beside its plain counterpart as a separate member, so each
        /// category carries two independent values.
        /// </summary>
        public Nullable<System.TimeSpan> OreStraordinarioSuccessivo { get; set; }
        public Nullable<System.TimeSpan> OreStraordinarioSabato { get; set; }
        public Nullable<System.TimeSpan> OreStraordinarioNotturnoSuccessivo { get; set; }
        public Nullable<System.TimeSpan> OreStraordinarioSabatoSuccessivo { get; set; }
        public Nullable<System.TimeSpan> OreAssenza { get; set; }
    
        public virtual rapportilavoro rapportilavoro { get; set; }
        public virtual gpcodiciorario gpcodiciorario { get; set; }
        public virtual List<gpdatigiornalieridettaglio> gpdatigiornalieridettaglio { get; set; }
    }
}
