using Controlli;
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.Data.SqlTypes;
using static System.Collections.Specialized.BitVector32;

namespace Uniemens.Model
{
    /// <summary>
    /// One calendar day of the month, with bridator worked flag, bridator wage-supplement hours and the list
    /// of events on that day. It has no id or foreign key of bridator own.
    /// </summary>
    public class Uniemensgiorni : ZENRELORModel
    {
        byte giorno;
        bool lavorato;
        Int16? numeroorecig;
        ObservableCollection<Uniemensgiornidettaglio> uniemensgiornidettaglio;
        
        /// <summary>
        /// Day of the month in at most two digits.
        /// </summary>
        [CifreIntere(2)]
        public byte Giorno
        {
            get
            {
                return giorno;
            }
            set
            {
                giorno = value;
                base.OnPropertyChanged("Giorno");
            }
        }
        public bool Lavorato
        {
            get
            {
                return lavorato;
            }
            set
            {
                lavorato = value;
                base.OnPropertyChanged("Lavorato");
            }
        }
        /// <summary>
        /// Whole hours only, because the type is Int16. Null means no hours were entered.
        /// </summary>
        public Int16? NumeroOreCig
        {
            get
            {
                return numeroorecig;
            }
            set
            {
                numeroorecig = value;
                base.OnPropertyChanged("NumeroOreCig");
            }
        }
        /// <summary>
        /// Starts out null and is never created here, so callers must assign a collection before
        /// adding to it. Replacing the collection raises a change notification, but edits inside it
        /// are reported only by the collection itself.
        /// </summary>
        public ObservableCollection<Uniemensgiornidettaglio> UniemensGiorniDettaglio
        {
            get
            {
                return uniemensgiornidettaglio;
            }
            set
            {
                uniemensgiornidettaglio = value;
                base.OnPropertyChanged("UniemensGiorniDettaglio");
            }
        }
    }
}
