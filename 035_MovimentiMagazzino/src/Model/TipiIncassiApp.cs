/*
 * Bindable payment-type row holding an Id, a Descrizione and a non-nullable decimal ImportoIncasso
 * total. It may also link to an accounting card through IdSchedaContabile, with its
 * DescrizioneSchedaContabile text. Each setter stores the value and calls the base
 * OnPropertyChanged with the exact property name; there is no validation.
 */
using Libreria;
using System;

namespace MovimentiMagazzino.Model
{
    /// <summary>
    /// Payment type with bridator collected total and an optional link to an accounting card.
    /// </summary>
    public class TipiIncassiApp : ZENRELORModel
    {
        private int id;
        private string descrizione;
        /// <summary>
        /// Non-nullable, so it defaults to 0 rather than null.
        /// </summary>
        private decimal importoincasso;
        /// <summary>
        /// Null when no accounting card is linked. The description field is separate, and this
        /// class does not keep it in step with this id.
        /// </summary>
        private Nullable<int> idschedacontabile;
        private string descrizioneschedacontabile;

        public int Id
        {
            get
            { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        public string Descrizione
        {
            get
            { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        public decimal ImportoIncasso
        {
            get
            { return importoincasso; }
            set
            {
                importoincasso = value;
                OnPropertyChanged("ImportoIncasso");
            }
        }
        public Nullable<int> IdSchedaContabile
        {
            get
            { return idschedacontabile; }
            set
            {
                idschedacontabile = value;
                OnPropertyChanged("IdSchedaContabile");
            }
        }
        public string DescrizioneSchedaContabile
        {
            get
            { return descrizioneschedacontabile; }
            set
            {
                descrizioneschedacontabile = value;
                OnPropertyChanged("DescrizioneSchedaContabile");
            }
        }
    }
}
