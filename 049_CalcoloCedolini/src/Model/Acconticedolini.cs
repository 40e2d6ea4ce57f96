/*
 * Holds one advance payment row for an employment relationship: an amount, an issue date, two
 * integer keys and an optional IdCedolini. Each setter stores the value and then calls the
 * inherited OnPropertyChanged with the property's name as a string literal, so renaming a property
 * also needs that string changed.
 */
using System;
using Libreria;

namespace CalcoloCedolini.Model
{
    public class Acconticedolini : ZENRELORModel
    {
        private int id;
        private int idrapportolavoro;
        private int idcedolinitipi;
        private decimal importo;
        private DateTime dataemissione;
        private int? idcedolini;

        public int Id
        {
            get { return id; }

            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int IdRapportoLavoro
        {
            get { return idrapportolavoro; }

            set
            {
                idrapportolavoro = value;
                OnPropertyChanged("IdRapportoLavoro");
            }
        }

        public int IdCedoliniTipi
        {
            get { return idcedolinitipi; }

            set
            {
                idcedolinitipi = value;
                OnPropertyChanged("IdCedoliniTipi");
            }
        }

        public decimal Importo
        {
            get { return importo; }

            set
            {
                importo = value;
                OnPropertyChanged("Importo");
            }
        }

        public DateTime DataEmissione
        {
            get { return dataemissione; }

            set
            {
                dataemissione = value;
                OnPropertyChanged("DataEmissione");
            }
        }

        /// <summary>
        /// IdCedolini is the only nullable key here, so it can stay null, while the other ids are
        /// plain ints that read 0 until set.
        /// </summary>
        public int? IdCedolini
        {
            get { return idcedolini; }

            set
            {
                idcedolini = value;
                OnPropertyChanged("IdCedolini");
            }
        }
    }
}
