using System;

namespace Libreria.Model
{
    /// <summary>
    /// Produzioni bevande alcoliche speciali e particolari (riferito alla tabella utfproduzione)
    /// </summary>
    public class utfproduzione
    {

        ///<summary>Identificativo univoco della tabella</summary>
        public int Id { get; set; }

        ///<summary>Id della sede a cui è riferito il record</summary>
        public int IdSede { get; set; }

        ///<summary>Data della produzione</summary>
        public DateTime DataProduzione { get; set; }

        ///<summary>Capacità</summary>
        public decimal Capacita { get; set; }

        ///<summary>Grado</summary>
        public decimal Grado { get; set; }

        ///<summary>Numero contrassegno</summary>
        public string Contrassegno { get; set; }

        ///<summary>Numero pezzi</summary>
        public int Quantita { get; set; }

        ///Sedi Aziende
        public virtual aziendesedi aziendesedi { get; set; }






        /// <summary>
        /// Costruttore
        /// </summary>
        public utfproduzione()
        {
        }

    }
}
