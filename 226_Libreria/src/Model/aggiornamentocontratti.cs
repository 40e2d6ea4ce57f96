using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;
namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella aggiornamentocontratti - Tabella riepilogo aggiornamenti contratti storici
    /// </summary>
    public class aggiornamentocontratti
    {
        /// <summary>
        /// Identificativo univoco 
        /// </summary>
        public int Id { get; set; }
        /// <summary>
        /// Data di presentazione del documento
        /// </summary>
        public DateTime DataPubblicazione { get; set; }
        /// <summary>
        /// Identificativo ID del contratto
        /// </summary>
        public int IdContratto { get; set; }
        /// <summary>
        /// Tipo di contratto: 1 INPI, 2 ASSOINPIMOLISE, 3 DECRETUA, 4 INPIESTERO
        /// </summary>
        public byte TipoAggiornamento { get; set; }
        /// <summary>
        /// Data di decorrenza dell'aggiornamento
        /// </summary>
        public DateTime? Decorrenza { get; set; }
        /// <summary>
        /// Descrizione dell'aggiornamento contrattuale
        /// </summary>
        public string Descrizione { get; set; }
        /// <summary>
        /// Riferimento disponibilità documento in elenco sviluppo
        /// </summary>
        public int? IdZENRELOR { get; set; }
        /// <summary>
        /// Nome contratto senza caratteri speciali
        /// </summary>
        public string NomeContratto { get; set; }

    }
}
