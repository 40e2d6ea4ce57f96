using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
	/// <summary>
	/// ENTITY FRAMEWORK
	/// Tabella - Acconti anticipi e recuperi cedolini 
	/// Tabelle di collegamento: rapportilavoro, 
	/// Tabella correlate: cedolini 
	/// </summary>
	public class acconticedolini
    {
        /// <summary>
        /// ID Tabella 
        /// </summary>
        public int Id { get; set; }
        /// <summary>
        /// Identificativo rapporto di lavoro - rapportilavoro
        /// </summary>
        public int IdRapportoLavoro { get; set; }
        /// <summary>
        /// Tipo di voce Contabile: Anticipo/Acconto/Recuperi - cedolinitipi 
        /// </summary>
        public int IdCedoliniTipi { get; set; }
        /// <summary>
        /// Importo Anticipo/Acconto/Recupero
        /// </summary>
        public decimal Importo { get; set; }
        /// <summary>
        /// Data Registrazione Anticipo/Acconto/Recupero
        /// </summary>
        public DateTime DataEmissione { get; set; }
        /// <summary>
        /// Stampa di riferimento dei movimenti manuali - cedolini
        /// </summary>
        public int? IdCedolini { get; set; }
        /// <summary>
        /// Identifica se il movimento è stato pagato o meno
        /// </summary>
        public bool? swPagato { get; set; }

        /// <summary>
        /// Navigations for IdRapportoLavoro, IdCedoliniTipi and IdCedolini. cedolini stays null
        /// until the movement is tied to a print run.
        /// </summary>
        public virtual rapportilavoro? rapportilavoro { get; set; }
        public virtual cedolinitipi? cedolinitipi { get; set; }
        public virtual cedolini? cedolini { get; set; }

    }
}
