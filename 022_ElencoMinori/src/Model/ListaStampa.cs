/*
 * Holds one row of the minors list report: CaricaBambini in ElencoMinoriProvider fills one
 * instance per qualifying guest, and the collection goes to the report window. Each setter stores
 * the value and then calls OnPropertyChanged with the property's own name, so renaming a property
 * means changing its string too.
 */
using System;
using Libreria;

namespace ElencoMinori.Model
{
    public class ListaStampa : ZENRELORModel
    {
        private string camera;

        public string Camera
        {
            get { return camera; }
            set
            {
                camera = value;
                OnPropertyChanged("Camera");
            }
        }


        private string ospite;

        public string Ospite
        {
            get { return ospite; }
            set
            {
                ospite = value;
                OnPropertyChanged("Ospite");
            }
        }


        private DateTime datanascita;

        public DateTime DataNascita
        {
            get { return datanascita; }
            set
            {
                datanascita = value;
                OnPropertyChanged("DataNascita");
            }
        }
        
        private string arrangiamento;

        public string Arrangiamento
        {
            get { return arrangiamento; }
            set
            {
                arrangiamento = value;
                OnPropertyChanged("Arrangiamento");
            }
        }

        private DateTime datapartenza;

        public DateTime DataPartenza
        {
            get { return datapartenza; }
            set
            {
                datapartenza = value;
                OnPropertyChanged("DataPartenza");
            }
        }

        private DateTime dataarrivo;

        public DateTime DataArrivo
        {
            get { return dataarrivo; }
            set
            {
                dataarrivo = value;
                OnPropertyChanged("DataArrivo");
            }
        }

        /// <summary>
        /// Set from the int age computed by Eta, so it carries whole years despite the decimal
        /// type.
        /// </summary>
        private decimal anni;

        public decimal Anni
        {
            get { return anni; }
            set
            {
                anni = value;
                OnPropertyChanged("Anni");
            }
        }

        /// <summary>
        /// Band from Fascia (1 under 3, 2 under 12, 3 otherwise), filled only for the PF report;
        /// the other report types leave it 0.
        /// </summary>
        private int fascia;

        public int Fascia
        {
            get { return fascia; }
            set
            {
                fascia = value;
                OnPropertyChanged("Fascia");
            }
        }

        /// <summary>
        /// Nights inside the chosen period, set only for PF: a stay arriving on the 10th and
        /// leaving on the 14th, with a period from the 12th to the 20th, counts 2.
        /// </summary>
        private int presenze;

        public int Presenze
        {
            get { return presenze; }
            set
            {
                presenze = value;
                OnPropertyChanged("Presenze");
            }
        }


    }
}
