/*
 * Holds one employee's amounts for an activity in a month, as returned by the provider's
 * ListaVersamenti and passed as the data list to the payments report in Stampa. Netto and Irpef
 * are nullable; the other amounts are not.
 */
using Libreria;

namespace VersamentiDipendenti.Model
{
    public class VersamentiDipendenti
    {

        public int IdAttivita { get; set; }

        public string Dipendente { get; set; }
        public decimal? Netto { get; set; }
        public decimal? Irpef { get; set; }
        public decimal Inps { get; set; }
        public decimal CEnti { get; set; }
        public decimal Bonus { get; set; }
        public decimal AltEnti { get; set; }
        public decimal Fondi { get; set; }
        public decimal CEdile { get; set; }
        public decimal EntiBilaterali { get; set; }
        public decimal Sindacato { get; set; }
        public decimal Inail { get; set; }

        /// <summary>
        /// Totali adds all eleven amounts, each passed through FunzioniNumeriche.ToDecimal. It has
        /// no backing field, so it is recomputed on every read and always reflects the current
        /// amounts.
        /// </summary>
        public decimal Totali { get => FunzioniNumeriche.ToDecimal(Netto) + FunzioniNumeriche.ToDecimal(Irpef) + FunzioniNumeriche.ToDecimal(Inps) +
             FunzioniNumeriche.ToDecimal(CEnti) + FunzioniNumeriche.ToDecimal(Bonus) + FunzioniNumeriche.ToDecimal(AltEnti) + FunzioniNumeriche.ToDecimal(Fondi) +
             FunzioniNumeriche.ToDecimal(CEdile) + FunzioniNumeriche.ToDecimal(EntiBilaterali) + FunzioniNumeriche.ToDecimal(Sindacato) + FunzioniNumeriche.ToDecimal(Inail); }

        public int IdRapporto { get; set; }

    }
}
