/*
 * Holds the state the Enpals view binds to: the list of years, the selected year, the header for
 * that year and its contribution rows. The constructor only stores the provider and sets the year
 * to the current calendar year. CaricaDati must run to fill the other properties. Each assignment
 * raises a change notification, so bound controls refresh after each load.
 */
using Enpals.DataAccess;
using Enpals.Model;
using Libreria;
using System;
using System.Collections.Generic;
using System.Windows;

namespace Enpals.VVModel
{
    public class EnpalsVVM : ZENRELORModel
    {
        private EnpalsProvider provider;
        private int annocorrente;
        public List<int> Anni
        {
            get { return anni; }
            set
            {
                anni = value;
                OnPropertyChanged("Anni");
            }
        }
        private List<int> anni = new List<int>();
        public int AnnoCorrente
        {
            get { return annocorrente; }
            set
            {
                annocorrente = value;
                OnPropertyChanged("AnnoCorrente");
            }
        }
        Enpalstestata testata;
        public Enpalstestata Testata
        {
            get { return testata; }
            set
            {
                testata = value;
                OnPropertyChanged("Testata");
            }
        }
        System.Collections.ObjectModel.ObservableCollection<Enpalscontributi> contributi;
        public System.Collections.ObjectModel.ObservableCollection<Enpalscontributi> Contributi
        {
            get { return contributi; }
            set
            {
                contributi = value;
                OnPropertyChanged("Contributi");
            }
        }

        public EnpalsVVM(EnpalsProvider provider)
        {
            this.provider = provider;
            // If the provider has no header for the current calendar year, the first load yields a
            // null Testata and an empty Contributi.
            AnnoCorrente = DateTime.Now.Year;
        }

        /// <summary>
        /// The provider reads the database only in bridator constructor, so this refilters cached data
        /// and never sees later database changes.
        /// </summary>
        public void CaricaDati()
        {
            // Assigns the provider's own list instance, so no copy is made.
            Anni = provider.ListaAnni;
            Testata = provider.GetTestata(AnnoCorrente);
            // Gives a new collection on each load, holding the provider's cached row objects.
            Contributi = provider.GetContributi(AnnoCorrente);
        }
        public void Esci()
        {
            InfoGlobali.ChiudiPagina("Enpals");
        }
    }
}
