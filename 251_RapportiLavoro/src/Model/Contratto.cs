/*
 * Holds a contract record for binding: id, description, sector id, two Boolean flags, an optional
 * Mensilita byte, optional OreSettimanali hours and a CodiceUnilav string. Each setter stores the
 * value and then calls OnPropertyChanged with a nameof-derived name. No setter validates its input
 * or compares it with the old value, and the class has no validation indexer of its own.
 */
using Libreria;
using System;
using System.Windows;

namespace RapportiLavoro.Model {

    public class Contratto: ZENRELORModel {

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
        /// Plain Int32, so a sector that was never assigned reads as 0 rather than null.
        /// </summary>
        private Int32 idsettore;
        public Int32 IdSettore { 
            get { return idsettore; }
            set
            {
                idsettore = value;
                OnPropertyChanged(nameof(IdSettore));
            }
        }

        /// <summary>
        /// The sw-prefixed flags, like every other property here, raise the notification even when
        /// set to their current value.
        /// </summary>
        private Boolean swpredefinito;
        public Boolean swPredefinito {
            get { return swpredefinito; }
            set
            {
                swpredefinito = value;
                OnPropertyChanged(nameof(swPredefinito));
            }
        }

        private Boolean swedilizia;
        public Boolean swEdilizia {
            get { return swedilizia; }
            set
            {
                swedilizia = value;
                OnPropertyChanged(nameof(swEdilizia));
            }
        }

        /// <summary>
        /// Nullable Byte: null means no value was given, and any value from 0 to 255 is stored as
        /// is.
        /// </summary>
        private Byte? mensilita;
        public Byte? Mensilita { 
            get { return mensilita; }
            set
            {
                mensilita = value;
                OnPropertyChanged(nameof(Mensilita));
            }
        }

        /// <summary>
        /// Nullable Decimal with no range or precision check in the setter.
        /// </summary>
        private Decimal? oresettimanali;
        public Decimal? OreSettimanali { 
            get { return oresettimanali; }
            set
            {
                oresettimanali = value;
                OnPropertyChanged(nameof(OreSettimanali));
            }
        }

        private String codiceunilav;
        public String CodiceUnilav { 
            get { return codiceunilav; }
            set
            {
                codiceunilav = value;
                OnPropertyChanged(nameof(CodiceUnilav));
            }
        }
    }
}
