/*
 * Records one collaborator line per company, year and month, with a tax code, municipality, rate,
 * period and taxable amount. The period dates and the amount are nullable, and nothing checks that
 * DataDal comes before DataAl.
 */
using System;

namespace Libreria.Model
{
    public class uniemenscollaboratori
    {
        public int Id { get; set; }
        /// <summary>
        /// IdAzienda is a short, and this class carries the matching aziende reference.
        /// </summary>
        public short IdAzienda { get; set; }
        public short Anno { get; set; }
        public byte Mese { get; set; }
        public string CodiceFiscale { get; set; }
        public string CodiceComune { get; set; }
        public Nullable<short> Aliquota { get; set; }
        public Nullable<System.DateTime> DataDal { get; set; }
        public Nullable<System.DateTime> DataAl { get; set; }
        public string TipoRapporto { get; set; }
        public string CodiceAttivita { get; set; }
        public Nullable<decimal> Imponibile { get; set; }
        public string AltraAssicurazione { get; set; }
        public string CodCalamita { get; set; }
        public string Cap { get; set; }
    
        public virtual aziende aziende { get; set; }
    }
}
