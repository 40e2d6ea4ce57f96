/*
 * Holds the data of one closure period for bindable editing: a structure id, a resource id, a
 * start date, an end date and a reason. Each setter stores the value and then calls the inherited
 * OnPropertyChanged with the property's name. The setters accept any value, and
 * WPFChiusuraCamera's confirm handler checks that the start is not after the end.
 */
using System;
using Libreria;

namespace LibreriaHotel.Model
{
    public class DataContextChiusura : ZENRELORModel
    {
        private int idstruttura;
        public int IdStruttura
        {
            get { return idstruttura; }
            set { idstruttura = value; OnPropertyChanged("IdStruttura"); }
        }
        private int idrisorsa;
        public int IdRisorsa
        {
            get { return idrisorsa; }
            set { idrisorsa = value; OnPropertyChanged("IdRisorsa"); }
        }
        private DateTime dalladatachiusura;
        public DateTime DallaDataChiusura
        {
            get { return dalladatachiusura; }
            set { dalladatachiusura = value; OnPropertyChanged("DallaDataChiusura"); }
        }
        private DateTime alladatachiusura;
        public DateTime AllaDataChiusura
        {
            get { return alladatachiusura; }
            set { alladatachiusura = value; OnPropertyChanged("AllaDataChiusura"); }
        }
        private string motivochiusura;
        public string MotivoChiusura
        {
            get { return motivochiusura; }
            set { motivochiusura = value; OnPropertyChanged("MotivoChiusura"); }
        }
    }
}
