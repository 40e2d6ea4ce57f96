/*
 * Records one advance and its withheld amount for a given year and month of an employment
 * relationship, notifying through OnPropertyChanged on every set.
 */
using Libreria;

namespace RiepilogoTFR.Model
{
    public class StoricoAnticipazioni : ZENRELORModel
    {
        private int idrapportolavoro;
        public int IdRapportoLavoro { get { return idrapportolavoro; } set { idrapportolavoro = value; OnPropertyChanged("IdRapportoLavoro"); } }
        private int anno;
        public int Anno { get { return anno; } set { anno = value; OnPropertyChanged("Anno"); } }
        private int mese;
        public int Mese { get { return mese; } set { mese = value; OnPropertyChanged("Mese"); } }
        /// <summary>
        /// Non-nullable amounts default to 0 rather than null, so a missing value cannot be told
        /// apart from a real zero.
        /// </summary>
        private decimal anticipazione;
        public decimal Anticipazione { get { return anticipazione; } set { anticipazione = value; OnPropertyChanged("Anticipazione"); } }
        private decimal ritenuta;
        public decimal Ritenuta { get { return ritenuta; } set { ritenuta = value; OnPropertyChanged("Ritenuta"); } }
        public StoricoAnticipazioni()
        {

        }
    }
}
