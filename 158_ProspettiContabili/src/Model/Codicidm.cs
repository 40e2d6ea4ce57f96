/*
 * Models one code record with a validity window, four optional request flags and placement data: a
 * tag index, a quadro and a summary index. Every property follows the same pattern: it stores into
 * its backing field and then calls OnPropertyChanged with its name. Nullable types let each
 * optional value be absent instead of defaulted, so readers must handle null for the dates, flags
 * and indexes.
 */
using Libreria;
using System;

namespace ProspettiContabili.Model
{
    public class Codicidm:ZENRELORModel
    {
        string codice;
        string descrizione;
        DateTime? dal;
        DateTime? al;
        bool ? swflagrichiesta1;
        bool ? swflagrichiesta2;
        bool ? swflagrichiesta3;
        bool? swflagrichiesta4;
        short? indicetag;
        string quadro;
        byte? indiceprospetto;

        /// <summary>
        /// ToUpper(true) and LunghezzaMax(4) are declared on Codice, but the setter stores the
        /// value exactly as given: "ab" stays "ab" in this field, and a longer string is kept
        /// whole.
        /// </summary>
        [LunghezzaMax(4)]
        [ToUpper(true)]
        public string Codice 
        { 
            get
            {
                return codice;
            }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        public string Descrizione
        {
            get
            {
                return descrizione;
            }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        /// <summary>
        /// Dal and Al are set independently, and nothing here keeps Dal before Al. Either of them
        /// may be null.
        /// </summary>
        public DateTime? Dal
        {
            get
            {
                return dal;
            }
            set
            {
                dal = value;
                OnPropertyChanged("Dal");
            }
        }

        public DateTime? Al
        {
            get
            {
                return al;
            }
            set
            {
                al = value;
                OnPropertyChanged("Al");
            }
        }

        /// <summary>
        /// These flags are bool?, so each has three states: true, false and null. Code testing them
        /// must use == true or GetValueOrDefault rather than a plain if.
        /// </summary>
        public bool? swFlagRichiesta1
        {
            get
            {
                return swflagrichiesta1;
            }
            set
            {
                swflagrichiesta1 = value;
                OnPropertyChanged("swFlagRichiesta1");
            }
        }

        public bool? swFlagRichiesta2
        {
            get
            {
                return swflagrichiesta2;
            }
            set
            {
                swflagrichiesta2 = value;
                OnPropertyChanged("swFlagRichiesta2");
            }
        }

        public bool? swFlagRichiesta3
        {
            get
            {
                return swflagrichiesta3;
            }
            set
            {
                swflagrichiesta3 = value;
                OnPropertyChanged("swFlagRichiesta3");
            }
        }

        public bool? swFlagRichiesta4
        {
            get
            {
                return swflagrichiesta4;
            }
            set
            {
                swflagrichiesta4 = value;
                OnPropertyChanged("swFlagRichiesta4");
            }
        }

        /// <summary>
        /// CifreIntere(3) describes up to three integer digits, such as 999, while short? itself
        /// accepts values up to 32767 as well as null.
        /// </summary>
        [CifreIntere(3)]
        public short? IndiceTag
        {
            get
            {
                return indicetag;
            }
            set
            {
                indicetag = value;
                OnPropertyChanged("IndiceTag");
            }
        }

        public string Quadro
        {
            get
            {
                return quadro;
            }
            set
            {
                quadro = value;
                OnPropertyChanged("Quadro");
            }
        }

        public byte? IndiceProspetto
        {
            get
            {
                return indiceprospetto;
            }
            set
            {
                indiceprospetto = value;
                OnPropertyChanged("IndiceProspetto");
            }
        }

    }
}
