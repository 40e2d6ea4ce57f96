/*
 * Holds a resource id, two integers Dal and Al, a prefix, an optional seat count, an icon path and
 * a whole Tipipuntiaddebito object, each setter calling OnPropertyChanged; it has no Id of its own
 * and no validation.
 */
using System;
using Libreria;


namespace Risorse.Model
{
    public class PuntiAddebitoMultipli : ZENRELORModel
    {
        private int idrisorse;
        /// <summary>
        /// Dal and Al are stored independently; nothing here requires Dal to be at most Al, so a
        /// reversed pair is kept as given.
        /// </summary>
        private int dal;
        private int al;
        private string prefisso;
        private Nullable<Int32> numeroposti;
        private string percorsoicona;
        private Tipipuntiaddebito tipipuntiaddebito;

        public int IdRisorse
        {
            get { return idrisorse; }
            set { idrisorse = value; OnPropertyChanged("IdRisorse"); }
        }
        public int Dal
        {
            get { return dal; }
            set { dal = value; OnPropertyChanged("Dal"); }
        }
        public int Al
        {
            get { return al; }
            set { al = value; OnPropertyChanged("Al"); }
        }
        public string Prefisso
        {
            get { return prefisso; }
            set { prefisso = value; OnPropertyChanged("Prefisso"); }
        }
        /// <summary>
        /// The setter accepts any value, null included; CifreIntere(2) is not checked here.
        /// </summary>
        [CifreIntere(2)]
        public Nullable<Int32> NumeroPosti
        {
            get { return numeroposti; }
            set { numeroposti = value; OnPropertyChanged("NumeroPosti"); }
        }

        [LunghezzaMax(255)]
        public string PercorsoIcona
        {
            get { return percorsoicona; }
            set { percorsoicona = value; OnPropertyChanged("PercorsoIcona"); }
        }
        /// <summary>
        /// Keeps the whole Tipipuntiaddebito object, whereas Puntiaddebito keeps only the nullable
        /// IdTipiPuntiAddebito.
        /// </summary>
        public Tipipuntiaddebito TipiPuntiAddebito
        {
            get { return tipipuntiaddebito; }
            set { tipipuntiaddebito = value; OnPropertyChanged("TipiPuntiAddebito"); }
        }
    }
}
