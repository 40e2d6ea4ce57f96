using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;
namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella agentiprovvigioni - Indici provvigionali agenti
    /// Tabelle di collegamento: agenti, clifor, listinovendita, articoli, categoriaprovvigioni 
    /// </summary>
    public class agentiprovvigioni
    {
        /// <summary>
        /// Identificativo univoco 
        /// </summary>
        public int Id { get; set; }
        /// <summary>
        /// Tabella Agenti
        /// </summary>
        public int IdAgente { get; set; }
        /// <summary>
        /// Tabella Clifor
        /// </summary>
        public int? IdClifor { get; set; }
        /// <summary>
        /// Tabella Listino Vendite
        /// </summary>
        public int? IdListinoVendita { get; set; }
        /// <summary>
        /// Tabella Articoli
        /// </summary>
        public int? IdArticoli { get; set; }
        /// <summary>
        /// Tabella categoria provvigioni
        /// </summary>
        public int? IdCategoriaProvvigioni { get; set; }
        /// <summary>
        /// Indica il calcolo dell'indice provvigionale
        /// </summary>
        public string TipoProvvigione { get; set; }
        /// <summary>
        /// Primo scaglione e limite di fatturazione
        /// </summary>
        public decimal? Scaglione01 { get; set; }
        /// <summary>
        /// Secondo scaglione e limite di fatturazione
        /// </summary>
        public decimal? Scaglione02 { get; set; }
        /// <summary>
        /// Terzo scaglione e limite di fatturazione
        /// </summary>
        public decimal? Scaglione03 { get; set; }
        /// <summary>
        /// Quarto scaglione e limite di fatturazione
        /// </summary>
        public decimal? Scaglione04 { get; set; }
        /// <summary>
        /// Quinto scaglione e limite di fatturazione
        /// </summary>
        public decimal? Scaglione05 { get; set; }
        /// <summary>
        /// Primo scaglione e Aliquota provvigioni da calcolare
        /// </summary>
        public decimal Aliquota01 { get; set; }
        /// <summary>
        /// Secondo scaglione e Aliquota provvigioni da calcolare
        /// </summary>
        public decimal? Aliquota02 { get; set; }
        /// <summary>
        /// Terzo scaglione e Aliquota provvigioni da calcolare
        /// </summary>
        public decimal? Aliquota03 { get; set; }
        /// <summary>
        /// Quarto scaglione e Aliquota provvigioni da calcolare
        /// </summary>
        public decimal? Aliquota04 { get; set; }
        /// <summary>
        /// Quinto scaglione e Aliquota provvigioni da calcolare 
        /// </summary>
        public decimal? Aliquota05 { get; set; }
        /// <summary>
        /// Riferimento alla tabella produttori
        /// </summary>
        public Int16? IdProduttore { get; set; }
        /// <summary>
        /// Only agenti is required. The other navigations follow optional keys and can be null at
        /// run time, even though they are not declared nullable.
        /// </summary>
        public virtual agenti agenti { get; set; }
        public virtual clifor clifor { get; set; }
        public virtual listinovendita listinovendita { get; set; }
        public virtual articoli articoli { get; set; }
        public virtual categoriaprovvigioni categoriaprovvigioni { get; set; }
        public virtual produttori produttori { get; set; }
    }
}
