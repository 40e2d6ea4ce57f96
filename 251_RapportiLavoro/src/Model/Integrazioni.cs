/*
 * Holds an id and a description as a bindable record. Each setter stores the value and then calls
 * OnPropertyChanged with the property's name, on every assignment even when the value is
 * unchanged.
 */
using Libreria;
using System;

namespace RapportiLavoro.Model {

    public class Integrazioni: ZENRELORModel {

        private Int32 id;
        public Int32 Id {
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
