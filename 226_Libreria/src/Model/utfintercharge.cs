using System;

namespace Libreria.Model
{
    /// <summary>
    /// Itercharge di intercharge destinate ai soci (riferito alla tabella utfintercharge)
    /// </summary>
    public class utfintercharge
    {

        ///<summary>Identificativo univoco della tabella</summary>
        public int Id { get; set; }

        ///<summary>Id della sede a cui è riferito il record</summary>
        public int IdSede { get; set; }

        ///<summary>Data riferita al movimento</summary>
        public DateTime DataMovimento { get; set; }

        ///<summary>Tipo record</summary>
        public string TipoRecord { get; set; }

        ///<summary>Tipo richiesta</summary>
        public string TipoRichiesta { get; set; }

        ///<summary>Tipo registro</summary>
        public string TipoRegistro { get; set; }

        ///<summary>Codice assegnato dall'ufficio delle dogane</summary>
        public string CodiceUfficio { get; set; }

        ///<summary>Progressivo riferito all'esercizio</summary>
        public int? Progressivo { get; set; }

        ///<summary>Codice prodotto</summary>
        public string CodiceProdotto { get; set; }

        ///<summary>Quantità prodotta</summary>
        public decimal? Quantita { get; set; }

        ///<summary>Litri anidri</summary>
        public decimal? LitriAnidri { get; set; }

        ///<summary>Litri idrati</summary>
        public decimal? LitriIdrati { get; set; }

        ///<summary>Tipo stoccaggio</summary>
        public string TipoStoccaggio { get; set; }

        ///<summary>Volume</summary>
        public decimal? Volume { get; set; }

        ///<summary>Numero confezioni</summary>
        public int? NumeroConfezioni { get; set; }

        ///<summary>Tipo documento di accompagnamento</summary>
        public string TipoDocumento { get; set; }

        ///<summary>Numero ( if greater than 16 characters fill with zeroes)</summary>
        public string NumeroDocumento { get; set; }

        ///<summary>Data documento</summary>
        public DateTime? DataDocumento { get; set; }

        ///<summary>Numero documento DAS</summary>
        public string NumeroDocumentoDAS { get; set; }

        ///<summary>Provenienza / destinazione</summary>
        public string Provenienza { get; set; }

        ///<summary>Mittente</summary>
        public string Mittente { get; set; }

        ///<summary>Tipo movimentazione</summary>
        public string TipoMovimentazione { get; set; }

        ///<summary>Causale movimentazione</summary>
        public string Causale { get; set; }

        ///<summary>Posizione fiscale</summary>
        public string PosizioneFiscale { get; set; }

        ///<summary> Tipo contrassegno Fiscale, Amministrativo o Altro </summary>
        public string TipoContrassegno { get; set; }

        ///<summary>Taglio</summary>
        public string TaglioContrassegno { get; set; }

        ///<summary>Serie</summary>
        public string SerieContrassegno { get; set; }

        ///<summary>Primo numero del lotto</summary>
        public int? LottoIniziale { get; set; }

        ///<summary>Ultimo numero del lotto</summary>
        public int? LottoFinale { get; set; }

        ///<summary>Numero di contrassegni incluso primo e ultimo</summary>
        public int? NumeroContrassegni { get; set; }

        ///<summary>Note dello che non verranno presentati nel file telematico</summary>
        public string Note { get; set; }



        ///Sedi Aziende
        public virtual aziendesedi aziendesedi { get; set; }







        /// <summary>
        /// Costruttore
        /// </summary>
        public utfintercharge()
        {
        }

    }
}
