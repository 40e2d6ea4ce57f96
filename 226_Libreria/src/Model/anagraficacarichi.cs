/*
 * Links a relative entry (IdFamiliare, anagraficafamiliari) to one annual-data row (IdDatAnnuali,
 * anagraficadatiannuali), adding an optional CaricoFiscale decimal, two flags and an optional
 * start and end date.
 */
using System;

namespace Libreria.Model
{
    public class anagraficacarichi
    {
        public int Id { get; set; }
        public int IdFamiliare { get; set; }
        public int IdDatAnnuali { get; set; }
        public Nullable<decimal> CaricoFiscale { get; set; }
        public Nullable<bool> swEsclusioneAnf { get; set; }
        public Nullable<System.DateTime> DataInizioCaricoFiscale { get; set; }
        public Nullable<System.DateTime> DataFineCaricoFiscale { get; set; }
        public Nullable<bool> swStudenteApprendista { get; set; }
        public virtual anagraficafamiliari anagraficafamiliari { get; set; }
        public virtual anagraficadatiannuali anagraficadatiannuali { get; set; }
    }
}
