/*
 * Holds the selected year and the DatiVariabili item built for it, and raises change notifications
 * so bound controls refresh. The constructor starts from the global year, uses the current
 * calendar year when that is 0, and loads at once. Later loads happen only when CaricaDati is
 * called again.
 */
using DatiVariPaghe.DataAccess;
using Libreria;
using LibreriaPaghe;
using System;
using System.Windows;

namespace DatiVariPaghe.VVModel
{
    public class DatiVariPagheVVM : ZENRELORModel
    {
        private int annocorrente;
        private DatiVariabili itemcorrente;
   
        public int AnnoCorrente
        {
            get { return annocorrente; }
            set { annocorrente = value; OnPropertyChanged(nameof(AnnoCorrente)); }
        }

        public DatiVariabili ItemCorrente
        {
            get { return itemcorrente; }
            set { itemcorrente = value; OnPropertyChanged(nameof(ItemCorrente)); }
        }

        private DatiVariPagheProvider provider = null;
        public DatiVariPagheVVM(DatiVariPagheProvider provider)
        {
            
            this.provider = provider;
            AnnoCorrente = InfoGlobali.AnnoCorrente;
            if (AnnoCorrente == 0)
                AnnoCorrente = System.DateTime.Now.Year;
            CaricaDati();
        }

        internal void Esci()
        {
            InfoGlobali.ChiudiPagina("DatiVariPaghe");
        }

        internal void CaricaDati()
        {
            // Each call builds a new object rather than updating the existing one.
            ItemCorrente = new DatiVariabili(AnnoCorrente, 1);
        }

    }
}
