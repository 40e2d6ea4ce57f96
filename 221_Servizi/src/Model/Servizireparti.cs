/*
 * Row model tying a StruttureRicettive and a Reparti to five nullable prices and a service id. It
 * carries both the objects and loose description strings. Setters store the value and call
 * OnPropertyChanged, and none of them keeps the objects and the strings consistent.
 */
namespace Servizi.Model
{
    public class Servizireparti : Libreria.ZENRELORModel
    {
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        /// <summary>
        /// StrutturaRicettiva may be null, since nothing here requires it.
        /// </summary>
        private StruttureRicettive strutturaricettiva;
        public StruttureRicettive StrutturaRicettiva
        {
            get { return strutturaricettiva; }
            set { strutturaricettiva = value; OnPropertyChanged("StrutturaRicettiva"); }
        }

        /// <summary>
        /// Reparti holds text and Reparto holds an object. Setting either one leaves the other, and
        /// DescrizioneReparto, as they were.
        /// </summary>
        private string reparti;
        public string Reparti
        {
            get { return reparti; }
            set { reparti = value; OnPropertyChanged("Reparti"); }
        }

        private Reparti reparto;
        public Reparti Reparto
        {
            get { return reparto; }
            set { reparto = value; OnPropertyChanged("Reparto"); }
        }

        /// <summary>
        /// DescrizioneSR and DescrizioneReparto are stored values, not read from
        /// StrutturaRicettiva.Descrizione or Reparto.Descrizione, so they can differ once those
        /// objects change.
        /// </summary>
        private string descrizionesr;
        public string DescrizioneSR
        {
            get { return descrizionesr; }
            set { descrizionesr = value; OnPropertyChanged("DescrizioneSR"); }
        }
        private string descrizionereparto;
        public string DescrizioneReparto
        {
            get { return descrizionereparto; }
            set { descrizionereparto = value; OnPropertyChanged("DescrizioneReparto"); }
        }
        /// <summary>
        /// Prezzo to Prezzo4 repeat the Listini price fields: nullable, with null distinct from
        /// zero, and carrying the same CifreIntere(5) and CifreDecimali(2) attributes.
        /// </summary>
        private decimal? prezzo;
        [Libreria.CifreIntere(5)]
        [Libreria.CifreDecimali(2)]
        public decimal? Prezzo
        {
            get { return prezzo; }
            set { prezzo = value; OnPropertyChanged("Prezzo"); }
        }        

        private decimal? prezzo1;
        [Libreria.CifreIntere(5)]
        [Libreria.CifreDecimali(2)]
        public decimal? Prezzo1
        {
            get { return prezzo1; }
            set { prezzo1 = value; OnPropertyChanged("Prezzo1"); }
        }

        private decimal? prezzo2;
        [Libreria.CifreIntere(5)]
        [Libreria.CifreDecimali(2)]
        public decimal? Prezzo2
        {
            get { return prezzo2; }
            set { prezzo2 = value; OnPropertyChanged("Prezzo2"); }
        }

        private decimal? prezzo3;
        [Libreria.CifreIntere(5)]
        [Libreria.CifreDecimali(2)]
        public decimal? Prezzo3
        {
            get { return prezzo3; }
            set { prezzo3 = value; OnPropertyChanged("Prezzo3"); }
        }

        private decimal? prezzo4;
        [Libreria.CifreIntere(5)]
        [Libreria.CifreDecimali(2)]
        public decimal? Prezzo4
        {
            get { return prezzo4; }
            set { prezzo4 = value; OnPropertyChanged("Prezzo4"); }
        }

        /// <summary>
        /// Links the row to bridator service; 0 is the default of an unset int.
        /// </summary>
        private int idservizio;
        public int IdServizio
        {
            get { return idservizio; }
            set { idservizio = value; OnPropertyChanged("IdServizio"); }
        }

    }
}
