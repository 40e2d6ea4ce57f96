using Libreria;
using System;

namespace RapportiLavoro.Model {

    /// <summary>
    /// Bindable cost-centre record. Unlike the other records, bridator id is nullable.
    /// </summary>
    public class CentroDiCosto: ZENRELORModel {

        /// <summary>
        /// Null allows "no cost centre" to be represented, where the other records use a plain
        /// Int32.
        /// </summary>
        private Int32? id;
        public Int32? Id {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }

        private String descrizione;
        public String Descrizione { 
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }
    }
}
