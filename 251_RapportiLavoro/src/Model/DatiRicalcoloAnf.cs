/*
 * Holds the data for an Anf recalculation over a month range. DatiRicalcoloAnf carries the start
 * and end month and year, two stored totals and a list of MesiAnf rows, each row tied to a month
 * and year with its paid and computed amounts. Every setter stores the value and then raises a
 * change notification through the base OnPropertyChanged, so bound views refresh. The per-row
 * differences are computed on read and are not stored.
 */
using Libreria;
using System.Collections.ObjectModel;

namespace RapportiLavoro.Model
{
    /// <summary>
    /// Differenza and DifferenzaDL79 here are plain stored values. Nothing shown sums them from
    /// ListaMesi, so the code that fills the list must also set them.
    /// </summary>
    public class DatiRicalcoloAnf : ZENRELORModel
    {
        private int meseda;
        private int annoda;
        private int mesea;
        private int annoa;
        private ObservableCollection<MesiAnf> listamesi;
        private decimal differenza;
        private int idrapportilavoroanf;
        bool swricalcologiorni;
        decimal differenzadl79;

        public int MeseDa
        {
            get { return meseda; }
            set { meseda = value; OnPropertyChanged("MeseDa"); }
        }
        public int AnnoDa
        {
            get { return annoda; }
            set { annoda = value; OnPropertyChanged("AnnoDa"); }
        }
        public int MeseA
        {
            get { return mesea; }
            set { mesea = value; OnPropertyChanged("MeseA"); }
        }
        public int AnnoA
        {
            get { return annoa; }
            set { annoa = value; OnPropertyChanged("AnnoA"); }
        }
        public ObservableCollection<MesiAnf> ListaMesi
        {
            get { return listamesi; }
            set { listamesi = value; OnPropertyChanged("ListaMesi"); }
        }
        public decimal Differenza
        {
            get { return differenza; }
            set { differenza = value; OnPropertyChanged("Differenza"); }
        }
        public int IdRapportiLavoroAnf
        {
            get { return idrapportilavoroanf; }
            set { idrapportilavoroanf = value; OnPropertyChanged("IdRapportiLavoroAnf"); }
        }
        public bool swRicalcoloGiorni
        {
            get { return swricalcologiorni; }
            set { swricalcologiorni = value; OnPropertyChanged("swRicalcoloGiorni"); }
        }
        public decimal DifferenzaDL79
        {
            get { return differenzadl79; }
            set { differenzadl79 = value; OnPropertyChanged("DifferenzaDL79"); }
        }
        /// <summary>
        /// The list is created through the property setter, so ListaMesi is never null after
        /// construction and a "ListaMesi" notification is raised during it.
        /// </summary>
        public DatiRicalcoloAnf()
        {
            ListaMesi = new ObservableCollection<MesiAnf>();
        }
    }
    public class MesiAnf : ZENRELORModel
    {
        private int mese;
        private int anno;
        private decimal importoerogato;
        private decimal importocalcolato;
        private int giorni;
        private decimal orecig;
        private decimal importoerogatodl79;
        private decimal importocalcolatodl79;
        private int idcedolini;

        public int Mese { get { return mese; } set { mese = value; OnPropertyChanged("Mese"); } }
        public int Anno { get { return anno; } set { anno = value; OnPropertyChanged("Anno"); } }
        public decimal ImportoErogato { get { return importoerogato; } set { importoerogato = value; OnPropertyChanged("ImportoErogato"); } }
        /// <summary>
        /// Also raises "Differenza", because that property is derived from this field; e.g.
        /// calcolato 120.50 and erogato 100.00 give 20.50.
        /// </summary>
        public decimal ImportoCalcolato { get { return importocalcolato; } set { importocalcolato = value; OnPropertyChanged("ImportoCalcolato"); OnPropertyChanged("Differenza"); } }
        public int Giorni { get { return giorni; } set { giorni = value; OnPropertyChanged("Giorni"); } }
        public decimal OreCIG { get { return orecig; } set { orecig = value; OnPropertyChanged("OreCIG"); } }
        public decimal ImportoErogatoDL79 { get { return importoerogatodl79; } set { importoerogatodl79 = value; OnPropertyChanged("ImportoErogatoDL79"); } }
        /// <summary>
        /// Also raises "DifferenzaDL79", which is derived from this field in the same way as
        /// Differenza.
        /// </summary>
        public decimal ImportoCalcolatoDL79 { get { return importocalcolatodl79; } set { importocalcolatodl79 = value; OnPropertyChanged("ImportoCalcolatoDL79"); OnPropertyChanged("DifferenzaDL79"); } }
        /// <summary>
        /// Computed on each read as calcolato minus erogato, with no backing field, so it is
        /// negative when more was paid than computed.
        /// </summary>
        public decimal Differenza { get { return importocalcolato - importoerogato; } }
        public decimal DifferenzaDL79 { get { return importocalcolatodl79 - importoerogatodl79; } }
        public int IdCedolini{get { return idcedolini; } set { idcedolini = value; OnPropertyChanged("IdCedolini"); }}
    }
}
