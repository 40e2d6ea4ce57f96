/*
 * Entity for a record that may belong to a clifor and to a distintaeffetti. It always carries an
 * IdAziendeAttivita and a DataScadenza, and it owns a list of partitescadenze that the constructor
 * creates empty.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella effetti
    /// </summary>
    public class effetti
    {
        public int Id { get; set; }
        public int? IdCliente { get; set; }
        /// <summary>
        /// IdDistinta is nullable, so a row can exist without it. IdAziendeAttivita is a plain int,
        /// so it always has a value and starts at 0 on a new instance.
        /// </summary>
        public int? IdDistinta { get; set; }
        public int IdAziendeAttivita { get; set; }
        public string TipoEffetto { get; set; }
        /// <summary>
        /// DataScadenza is a non-nullable DateTime, so a new instance holds DateTime.MinValue until
        /// it is set.
        /// </summary>
        public DateTime DataScadenza { get; set; }
        public int? NumeroEffetto { get; set; }
        public string BancaAppoggio { get; set; }
        public string TipoSaldo { get; set; }
        public string RagionprineVane { get; set; }
        public virtual clifor clifor { get; set; }
        public virtual distintaeffetti distintaeffetti { get; set; }
        public virtual aziendeattivita aziendeattivita { get; set; }
        public virtual List<partitescadenze>? partitescadenze { get; set; }

        public effetti()
        {
            this.partitescadenze = new List<partitescadenze>();
        }
    }
}
