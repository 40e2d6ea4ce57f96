/*
 * Stores, for one required company (short IdAzienda), which articoli service applies to each
 * billable activity: compensation, accounting movements, IVA movements, payslips, delegations and
 * invoices. Each link is optional.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella dgparcellazione
    /// </summary>
    public class dgparcellazione
    {
        public int Id { get; set; }
        public short IdAzienda { get; set; }
        public int? IdServizioCompenso { get; set; }
        public int? IdServizioMovimentiContabili { get; set; }
        public int? IdServizioMovimentiIVA { get; set; }
        public int? IdServizioCedoliniPaga { get; set; }
        public int? IdServizioDeleghe { get; set; }
        public int? IdServizioFattura { get; set; }
        public virtual aziende aziende { get; set; }
        /// <summary>
        /// Six navigations to articoli, each suffixed with its key column's name, so every service
        /// setting loads its own article and two settings can point at the same article.
        /// </summary>
        public virtual articoli articoli_IdServizioCompenso { get; set; }
        public virtual articoli articoli_IdServizioMovimentiContabili { get; set; }
        public virtual articoli articoli_IdServizioMovimentiIVA { get; set; }
        public virtual articoli articoli_IdServizioCedoliniPaga { get; set; }
        public virtual articoli articoli_IdServizioDeleghe { get; set; }
        public virtual articoli articoli_IdServizioFattura { get; set; }
    }
}
