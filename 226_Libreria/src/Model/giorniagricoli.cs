/*
 * Monthly figures for one rapportilavorovarianti row. Mese is a byte, so nothing here stops values
 * outside 1 to 12. Giorni and GiorniDmag are Nullable<byte>, which caps each at 255.
 */
using System;

namespace Libreria.Model
{
    public class giorniagricoli
    {
        public int Id { get; set; }
        public int IdRapportoLavoroVarianti { get; set; }
        public short Anno { get; set; }
        public byte Mese { get; set; }
        public Nullable<byte> Giorni { get; set; }
        public Nullable<decimal> Ore { get; set; }
        public Nullable<decimal> OreStraordinarie { get; set; }
        public Nullable<decimal> Importo { get; set; }
        public Nullable<byte> GiorniDmag { get; set; }

        public virtual rapportilavorovarianti rapportilavorovarianti { get; set; }
    }
}
