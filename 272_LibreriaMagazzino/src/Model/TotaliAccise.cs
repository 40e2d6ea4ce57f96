/*
 * Holds the nullable totals PesoLordo, PesoNetto, ValoreAccise, LitriAnidri and LitriIdrati, plus
 * a ListaProdotti of per-product rows that repeat the last three figures alongside Capacita and
 * Quantita. TotaliAccise notifies on every assignment through the inherited OnPropertyChanged,
 * while TotaliAcciseProdotti is plain data with no notification. Nothing is calculated here:
 * totals and rows are stored as given, and nothing keeps them in step.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;

namespace LibreriaMagazzino.Model
{
    [Serializable]
    public class TotaliAccise : ZENRELORModel
    {
        decimal? pesolordo;
        public decimal? PesoLordo
        {
            get { return pesolordo; }
            set
            {
                pesolordo = value;
                OnPropertyChanged();
            }
        }
        decimal? pesonetto;
        public decimal? PesoNetto
        {
            get { return pesonetto; }
            set
            {
                pesonetto = value;
                OnPropertyChanged();
            }
        }
        decimal? valoreaccise;
        public decimal? ValoreAccise
        {
            get { return valoreaccise; }
            set
            {
                valoreaccise = value;
                OnPropertyChanged();
            }
        }
        decimal? litrianidri;
        public decimal? LitriAnidri
        {
            get { return litrianidri; }
            set
            {
                litrianidri = value;
                OnPropertyChanged();
            }
        }
        decimal? litriidrati;
        public decimal? LitriIdrati
        {
            get { return litriidrati; }
            set
            {
                litriidrati = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// Has no initial value, so ListaProdotti is null until assigned. The setter notifies only
        /// when the whole collection is replaced; item changes are reported by the
        /// ObservableCollection.
        /// </summary>
        ObservableCollection<TotaliAcciseProdotti> listaprodotti;
        public ObservableCollection<TotaliAcciseProdotti> ListaProdotti
        {
            get { return listaprodotti; }
            set
            {
                listaprodotti = value;
                OnPropertyChanged();
            }
        }
    }

    [Serializable]
    public class TotaliAcciseProdotti
    {
        public string Prodotto { get; set; }
        public decimal? Capacita { get; set; }
        public decimal? Quantita { get; set; }
        public decimal? ValoreAccise { get; set; }
        public decimal? LitriAnidri { get; set; }
        public decimal? LitriIdrati { get; set; }
    }
}
