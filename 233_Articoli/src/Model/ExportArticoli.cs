/*
 * Flat record of an article's fields with no behavior, collected in lists by FileArticolixml.
 * Non-nullable members read 0, false or null when unset, while nullable ones can stay null.
 */
using Libreria;
using LibreriaMagazzino;
using System.Xml.Serialization;
using static Libreria.GestioneDB;

namespace Articoli.Model
{
    public class ExportArticoli
    {
        #region declarations

        #endregion
        #region Metodi
        #endregion
        #region Properties
        public string Codice { get; set; }

        public string Produttore { get; set; }

        public string Descrizione { get; set; }

        public string? GruppoMerce { get; set; }

        public string UM { get; set; }

        public string CodiceIva { get; set; }

        public string? DescrizioneRegistratoreCassa { get; set; }

        public string DescrizioneAggiuntiva { get; set; }

        public decimal? PesoLordo { get; set; }

        public decimal? PesoNetto { get; set; }

        public decimal? Volume { get; set; }

        /// <summary>
        /// Both colli values are bytes, so they hold only whole numbers from 0 to 255.
        /// </summary>
        public byte ComposizioneColli { get; set; }

        public byte CoefficienteColli { get; set; }

        public decimal? RicaricaMinima { get; set; }

        /// <summary>
        /// TipoCarico and TipoScarico are strings, each paired with the nullable coefficient that
        /// follows it.
        /// </summary>
        public string TipoCarico { get; set; }

        public decimal? CoefficienteCarico { get; set; }

        public string TipoScarico { get; set; }

        public decimal? CoefficienteScarico { get; set; }

        /// <summary>
        /// The sw members are flags: swPrezziIvati, swScadenze, swMatricole and swLotti are plain
        /// bools that read false when unset, while the later sw flags are bool? and can be null.
        /// </summary>
        public bool swPrezziIvati { get; set; }

        public decimal? PrezzoVendita { get; set; }

        public decimal? PrezzoAcquisto { get; set; }

        public bool swScadenze { get; set; }

        public bool swMatricole { get; set; }

        public bool swLotti { get; set; }

        public string TipoArticolo { get; set; }

        public string? IntraNomenclatura { get; set; }

        /// <summary>
        /// IntraCPA2008 is an int? while the other Intra fields are strings.
        /// </summary>
        public int? IntraCPA2008 { get; set; }

        public string? IntraProvinciaOrigine { get; set; }

        public string? AreaGeografica { get; set; }

        public int? AnnoProduzione { get; set; }

        public decimal? Capacita { get; set; }

        public string? GestioneMatricole { get; set; }

        /// <summary>
        /// PezziPerConfezione is a decimal, so fractional piece counts are accepted.
        /// </summary>
        public decimal? PezziPerConfezione { get; set; }

        public string CodiceCatalogo { get; set; }
        public string? DescrizioneAnalitica { get; set; }

        public bool? swRichiestaDescrizioneAggiuntiva { get; set; }

        public decimal? CoefficienteVendita { get; set; }

        public bool? swPrezzoPezzi { get; set; }

        public bool? swLottoAutomatico { get; set; }

        public bool? swLottoDataCarico { get; set; }

        public string? GestioneScadenze { get; set; }
        public bool? swLottiSoloDataCarico { get; set; }
        public string NomeScientifico { get; set; }
        #endregion
    }
}
