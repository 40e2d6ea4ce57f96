/*
 * Describes a centro di costo by Codice and Descrizione and exposes the rows of twelve other
 * tables that refer to it. The class has no key to any other table; it is only the target of
 * references, and each collection is the reverse side of one of them.
 */
using System.Collections.Generic;

namespace Libreria.Model
{
    public partial class centricosto
    {
        /// <summary>
        /// Starts every one of the twelve collections as an empty list, so each can be counted or
        /// added to at once; none is loaded or filled here.
        /// </summary>
        public centricosto()
        {
            this.aziendeattivita = new List<aziendeattivita>();
            this.rapportilavorovarianti = new List<rapportilavorovarianti>();
            this.cedolini = new List<cedolini>();
            this.movimentimagazzino = new List<movimentimagazzino>();
            this.prospetticontabili = new List<prospetticontabili>();
            this.sezionaliiva = new List<sezionaliiva>();
            this.primanota = new List<primanota>();
            this.movimenticosti = new List<movimenticosti>();
            this.corrispettiviconti = new List<corrispettiviconti>();
            this.raccordihotel = new List<raccordihotel>();
            this.raccordihotelmovimenti = new List<raccordihotelmovimenti>();
            this.cespitianagrafica = new List<cespitianagrafica>();
        }

        public int Id { get; set; }
        public string Descrizione { get; set; }
        /// <summary>
        /// Codice and Descrizione are free strings; the class does not check that either is unique
        /// or non-empty.
        /// </summary>
        public string Codice { get; set; }
        /// <summary>
        /// Each collection holds rows whose own centricosto reference points here; adding a row to
        /// a list does not set that row's key, and setting the key does not add it to the list.
        /// </summary>
        public virtual List<aziendeattivita> aziendeattivita { get; set; }
        public virtual List<rapportilavorovarianti> rapportilavorovarianti { get; set; }
        public virtual List<cedolini> cedolini { get; set; }
        public virtual List<movimentimagazzino> movimentimagazzino { get; set; }
        public virtual List<prospetticontabili> prospetticontabili { get; set; }
        public virtual List<sezionaliiva> sezionaliiva { get; set; }
        public virtual List<primanota> primanota { get; set; }
        public virtual List<movimenticosti> movimenticosti { get; set; }
        public virtual List<corrispettiviconti> corrispettiviconti { get; set; }
        public virtual List<raccordihotel> raccordihotel { get; set; }
        public virtual List<raccordihotelmovimenti> raccordihotelmovimenti { get; set; }
        public virtual List<cespitianagrafica> cespitianagrafica { get; set; }
    }
}
