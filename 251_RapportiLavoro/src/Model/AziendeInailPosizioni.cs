/*
 * Holds an id, a description and a closing date as a bindable record. Every setter stores its
 * field first and then calls OnPropertyChanged, so a listener that reads the property back sees
 * the new value.
 */
using Libreria;
using System;

namespace RapportiLavoro.Model {
    
    /// <summary>
    /// Bindable workplace-insurance position. Bridator closing date is optional.
    /// </summary>
    public class AziendeInailPosizioni: ZENRELORModel {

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

        /// <summary>
        /// Nullable, so null stands for no closing date. The setter takes any date, past or future,
        /// without checking it.
        /// </summary>
        private DateTime? datachiusura;
        public DateTime? DataChiusura {
            get { return datachiusura; }
            set { 
                datachiusura = value;
                OnPropertyChanged(nameof(DataChiusura));
            }
        }
    }
}
