using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;
namespace Libreria.Model
{
	/// <summary>
	/// ENTITY FRAMEWORK
	/// Tabella dei movimenti dei registri di carico scarico - acciseregistri, movimentimagazzino, tabelle
	/// </summary>
	public class acciseregistri
    {
        /// <summary>
        /// ID Tabella dei movimenti
        /// </summary>
        public int Id { get; set; }
        /// <summary>
        ///  Tipo dei registri di cari/scarico disponibili
        /// </summary>
        public string TipoRegistro { get; set; }
        /// <summary>
        /// Ultima data di compilazione
        /// </summary>
        public DateTime? UltimaData { get; set; }
        /// <summary>
        /// Ultimo Numero della pagina
        /// </summary>
        public int? UltimoPagina { get; set; }
        /// <summary>
        /// Ultimo Numero della riga di compilazione
        /// </summary>
        public int? UltimoRiga { get; set; }
        /// <summary>
        /// Litri Anidri Iniziali
        /// </summary>
        public decimal? LitriAnidriIniziali { get; set; }
        /// <summary>
        /// Litri Idrati Iniziali
        /// </summary>
        public decimal? LitriIdratiIniziali { get; set; }
        /// <summary>
        /// Litri Anidri Finali
        /// </summary>
        public decimal? LitriAnidriFinali { get; set; }
        /// <summary>
        /// Litri Idrati Finali
        /// </summary>
        public decimal? LitriIdratiFinali { get; set; }
        /// <summary>
        /// Indica che è stato inviato le giacenze iniziali al portale telematico per gli esercizi successivi al 2022
        /// </summary>
        public bool? swInvioGiacenzeIniziali { get; set; }
        /// <summary>
        /// Indica la data di riferimento dei valori di partenza
        /// </summary>
        public DateTime? DataValoriIniziali { get; set; } 
        /// <summary>
        /// Initialised in the constructor so that code can add yearly rows without a null check.
        /// </summary>
        public virtual List<acciseregistrianno>? acciseregistrianno { get; set; }
        public acciseregistri()
        {
            // A new entity starts with an empty list, not null. An entity loaded by EF fills it
            // again when the relation loads.
            this.acciseregistrianno = new List<acciseregistrianno>();
        }

    }
}
