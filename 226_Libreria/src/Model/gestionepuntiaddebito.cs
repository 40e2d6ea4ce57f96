/*
 * A record with a required IdPuntiAddebito and DataRegistrazione; every other scalar is nullable
 * or a string. Optional keys such as IdPrenotazioniComponenti, IdCameriere, IdCassa and IdCanali
 * sit beside virtual navigations, and the addebiti list starts empty.
 */
using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    /// <summary>
    /// One open billing session on a billing point, holding bridator charges in addebiti.
    /// </summary>
    public class gestionepuntiaddebito
    {
        /// <summary>
        /// Starting addebiti as an empty list lets callers add rows to a new instance straight
        /// away. The public setter can still replace the list later.
        /// </summary>
        public gestionepuntiaddebito()
        {
            this.addebiti = new List<addebiti>();
        }
    
        public int Id { get; set; }
        public int IdPuntiAddebito { get; set; }
        public System.DateTime DataRegistrazione { get; set; }
        /// <summary>
        /// Stato and StatoOperazioni are separate free strings. This class neither restricts them
        /// to a fixed set of values nor keeps them in step.
        /// </summary>
        public string Stato { get; set; }
        /// <summary>
        /// ScontoPercentuale is a Nullable&lt;decimal&gt;, so exact decimal values are kept and
        /// null stays distinct from zero.
        /// </summary>
        public Nullable<decimal> ScontoPercentuale { get; set; }
        public string Utente { get; set; }
        public string Pasto { get; set; }
        public Nullable<int> Coperti { get; set; }
        public Nullable<int> IdPrenotazioniComponenti { get; set; }
        /// <summary>
        /// IdCameriere, IdCassa and IdCanali are all nullable, so each related record is optional
        /// and a null key leaves that link unset.
        /// </summary>
        public Nullable<int> IdCameriere { get; set; }
        public Nullable<int> IdCassa { get; set; }
        public Nullable<int> IdCanali { get; set; }
        public string Info { get; set; }
        public Nullable<bool> swPostoDinner { get; set; }
        public Nullable<bool> swNucleoFamiliare { get; set; }
        public string StatoOperazioni { get; set; }
        public Nullable<short> Listino { get; set; }
        public Nullable<bool> swPreOrdine { get; set; }
        public string Messaggio { get; set; }
        public Nullable<bool> swPostoDinnerPrenotazione { get; set; }
        /// <summary>
        /// IdMappatura is a string while IdAnagrafica and IdCarteAddebito are Nullable&lt;int&gt;,
        /// so these keys compare and sort differently.
        /// </summary>
        public string IdMappatura { get; set; }
        public Nullable<int> IdAnagrafica { get; set; }
        public string Raggruppamento { get; set; }
        public Nullable<int> IdCarteAddebito { get; set; }
    
        /// <summary>
        /// puntiaddebito is the only reference backed by a non-nullable key (IdPuntiAddebito); the
        /// other reference navigations rest on nullable keys.
        /// </summary>
        public virtual puntiaddebito puntiaddebito { get; set; }
        public virtual prenotazionicomponenti prenotazionicomponenti { get; set; }
        public virtual tecnici tecnici { get; set; }
        public virtual cassa cassa { get; set; }
        public virtual canali canali { get; set; }
        public virtual List<addebiti> addebiti { get; set; }
    }
}
