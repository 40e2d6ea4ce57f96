/*
 * Attendance settings record: an id, a terminal number, the swAcquisizioneMultiFile flag and two
 * times of day. Each setter stores the value and then calls the inherited OnPropertyChanged with
 * the property's own name. That name is passed as a literal, so a renamed property needs its
 * string changed too. All fields except id are nullable, so a row can leave any of them unset.
 */
using Libreria;
using System;

namespace AcquisizioneTimbrature.Model
{
    public class Dgpresenze: ZENRELORModel
    {
        /// <summary>
        /// Null here means no terminal is set. Zero is a real value and is kept apart from null.
        /// </summary>
        private int? terminale;
        private int id;
        private bool? swacquisizionemultifile;
        private TimeSpan? orafinegiornata;
        private TimeSpan? oraingressotraslata;

        public int Id
        {
            get { return id; }
            set 
            { 
                id = value;
                OnPropertyChanged("Id");
            }
        }
        public int? Terminale
        {
            get { return terminale; }
            set 
            { 
                terminale = value;
                OnPropertyChanged("Terminale");
            }
        }
        /// <summary>
        /// Keeps the lowercase "sw" prefix of the backing field. The notified name must match this
        /// exact casing.
        /// </summary>
        public bool? swAcquisizioneMultiFile
        {
            get { return swacquisizionemultifile; }
            set
            {
                swacquisizionemultifile = value;
                OnPropertyChanged("swAcquisizioneMultiFile");
            }
        }
        /// <summary>
        /// Nullable TimeSpan values. The class does not limit them to one day, so values of 24
        /// hours or more are accepted.
        /// </summary>
        public TimeSpan? OraFineGiornata
        {
            get { return orafinegiornata; }
            set
            {
                orafinegiornata = value;
                OnPropertyChanged("OraFineGiornata");
            }
        }
        public TimeSpan? OraIngressoTraslata
        {
            get { return oraingressotraslata; }
            set
            {
                oraingressotraslata = value;
                OnPropertyChanged("OraIngressoTraslata");
            }
        }
    }
}
