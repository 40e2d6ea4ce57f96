/*
 * Entity Framework entity for the integrazioni table, holding a required IdContratto beside a
 * contratti navigation and owning lists of rapportilavorovarianti and integrazioniprofili rows.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella integrazioni
    /// </summary>
    public class integrazioni
    {
        public int Id { get; set; }
        public int IdContratto { get; set; }
        public string Descrizione { get; set; }
        public string Tipo { get; set; }
        public virtual contratti contratti { get; set; }
        public virtual List<rapportilavorovarianti>? rapportilavorovarianti { get; set; }
        public virtual List<integrazioniprofili>? integrazioniprofili { get; set; }

        /// <summary>
        /// The constructor starts both collections empty, so code can Add to a new instance without
        /// a null check.
        /// </summary>
        public integrazioni()
        {
            this.rapportilavorovarianti = new List<rapportilavorovarianti>();
            this.integrazioniprofili = new List<integrazioniprofili>();
        }
    }
}
