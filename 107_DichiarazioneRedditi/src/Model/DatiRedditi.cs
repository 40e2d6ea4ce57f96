/*
 * Holds one decimal value, keyed by activity, IdVoce and position.
 */
using Libreria;

namespace DichiarazioneRedditi.Model
{
    public class DatiRedditi : ZENRELORModel
	{
		public int IdAttivita { get; set; }

		public int IdVoce { get; set; }

		public int Posizione { get; set; }

		public decimal Valore { get; set; }
	}
}
