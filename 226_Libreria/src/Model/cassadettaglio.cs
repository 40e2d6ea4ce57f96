/*
 * Stores one row of a cassa document with quantity, unit value, total, IVA code and order. It can
 * also point to a second cassa as the deferred document and to a cassaacconti row.
 */
namespace Libreria.Model
{
    using System;
    using System.Collections.Generic;
    
    public class cassadettaglio
    {
        public int Id { get; set; }
        public int IdCassa { get; set; }
        public string Tipo { get; set; }
        public string Descrizione { get; set; }
        /// <summary>
        /// IdServizi is matched by the articoli navigation property, not by one named after it.
        /// </summary>
        public Nullable<int> IdServizi { get; set; }
        public Nullable<int> IdReparto { get; set; }
        public Nullable<int> IdCassaAcconti { get; set; }
        /// <summary>
        /// Quantita, ValoreUnitario and Valore are all stored; with Quantita 2 and ValoreUnitario 5
        /// this class does not set Valore to 10, so writers must keep the three consistent.
        /// </summary>
        public Nullable<decimal> Quantita { get; set; }
        public Nullable<decimal> ValoreUnitario { get; set; }
        public Nullable<decimal> Valore { get; set; }
        public string CodiceIva { get; set; }
        public Nullable<short> NumeroOspiti { get; set; }
        /// <summary>
        /// Ordine is a nullable short, so rows without an order value need their own sorting rule.
        /// </summary>
        public Nullable<short> Ordine { get; set; }
        public Nullable<int> IdCassaDifferita { get; set; }
        public Nullable<decimal> ImportoOmaggio { get; set; }
    
        public virtual cassa cassa { get; set; }
        public virtual articoli articoli { get; set; }
        public virtual reparti reparti { get; set; }
        public virtual cassaacconti cassaacconti { get; set; }
        public virtual codiciiva codiciiva { get; set; }
        public virtual cassa cassa_IdCassaDifferita { get; set; }
        public virtual List<datiferighimovimenti> datiferighimovimenti { get; set; }

        public cassadettaglio()
        {
            this.datiferighimovimenti = new List<datiferighimovimenti>();
        }
    }
}
