/*
 * Report row whose Azienda and Dipendente getters return fixed-width 20-character text. Imposta is
 * computed on each read from Imponibile and Aliquota and is never stored.
 */
using Libreria;

namespace RapportiLavoro.Model
{
    public class ArretratoApprendisti
    {
        public int IdAzienda { get; set; }
        public int IdRapporto { get; set; }
        private string azienda;

        public string Azienda
        {
            get { return formattata(azienda, 20); }
            set { azienda = value; }
        }
        private string dipendente;

        public string Dipendente
        {
            get { return formattata(dipendente, 20); }
            set { dipendente = value; }
        }
        public Decimal? Imponibile { get; set; }
        public Decimal? Aliquota { get; set; }
        /// <summary>
        /// Imposta is Imponibile times Aliquota taken as a percentage, rounded to 2 places by
        /// FunzioniNumeriche.Arrotonda; 1000 at 5.5 gives 55.00. Both inputs must have values
        /// before Imposta is read.
        /// </summary>
        public Decimal? Imposta
        {
            get
            {
                return FunzioniNumeriche.Arrotonda(Imponibile.Value * Aliquota.Value / 100, 2);
            }

        }

        /// <summary>
        /// Cuts text longer than 20 characters to its first 20 and pads shorter text with trailing
        /// spaces, so "ABC" comes back as ABC followed by 17 spaces.
        /// </summary>
        private String formattata(String stringa, int lunghezza)
        {
            String appoggio = stringa.Length > lunghezza ? stringa.Substring(0, 20) : stringa;
            return appoggio.PadRight(lunghezza);
        }
    }
}
