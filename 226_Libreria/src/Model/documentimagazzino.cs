/*
 * Entity with many optional integer ids, a long run of string and bool? settings, and navigations
 * to nine related types. Four of these navigations are collections, and the constructor sets each
 * of them to an empty list. Two reference navigations share the causalicontabili type and are told
 * apart by suffixes naming CausaleRegistrazioneDocumento and CausaleRegistrazioneIncassoPagamento.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella documentimagazzino
    /// </summary>
    public class documentimagazzino
    {
        public int Id { get; set; }
        public int? IdClienteFisso { get; set; }
        public int? IdCausaleTrasporto { get; set; }
        public int? IdLineaVenditaAcquisti { get; set; }
        public int? CausaleRegistrazioneDocumento { get; set; }
        public int? CausaleRegistrazioneIncassoPagamento { get; set; }
        public int? IdRegistratoreCassa { get; set; }
        public string TipoDocumento { get; set; }
        public string FETipoDocumento { get; set; }
        public string TipoRichiesta { get; set; }
        public int? NumeratoreAlternativo { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public string EsistenzaQuantita { get; set; }
        /// <summary>
        /// swCalcoloProvvigioni and swPrezzoIvato are bool?, so each can be true, false or null,
        /// and readers must handle all three.
        /// </summary>
        public bool? swCalcoloProvvigioni { get; set; }
        public string StatisticheMensili { get; set; }
        public int? DocumentoCollegato { get; set; }
        public string Suffisso { get; set; }
        public string TipoNumerazione { get; set; }
        public string ResiClientiQuantita { get; set; }
        public string OrdineCalcoloPrezzo { get; set; }
        public bool? swPrezzoIvato { get; set; }
        /// <summary>
        /// The six Accise string properties share a prefix, and this class puts no format or length
        /// limit on any of them.
        /// </summary>
        public string AcciseRegistro { get; set; }
        public string AcciseTipoDocumento { get; set; }
        public string AcciseTipoMovimento { get; set; }
        public string AcciseCausale { get; set; }
        public string AcciseTipoRichiesta { get; set; }
        public string AcciseStoccaggio { get; set; }
        /// <summary>
        /// The collection navigations are typed as nullable lists. The constructor fills them, so
        /// one is null only after an explicit null assignment.
        /// </summary>
        public virtual List<movimentimagazzino>? movimentimagazzino { get; set; }
        public virtual List<raccordihotel>? raccordihotel { get; set; }
        public virtual clifor clifor { get; set; }
        public virtual List<movimentimagazzinoarticoli>? movimentimagazzinoarticoli { get; set; }
        public virtual causalitrasporto causalitrasporto { get; set; }
        public virtual lineavenditeacquisti lineavenditeacquisti { get; set; }
        public virtual causalicontabili causalicontabili_CausaleRegistrazioneDocumento { get; set; }
        public virtual causalicontabili causalicontabili_CausaleRegistrazioneIncassoPagamento { get; set; }
        public virtual stampantiruoli stampantiruoli { get; set; }
        public virtual List<dgmagazzino>? dgmagazzino { get; set; }

        public documentimagazzino()
        {
            // All four collections are created empty here, so children can be added to a fresh
            // instance without null checks.
            this.movimentimagazzino = new List<movimentimagazzino>();
            this.raccordihotel = new List<raccordihotel>();
            this.movimentimagazzinoarticoli = new List<movimentimagazzinoarticoli>();
            this.dgmagazzino = new List<dgmagazzino>();
        }
    }
}
