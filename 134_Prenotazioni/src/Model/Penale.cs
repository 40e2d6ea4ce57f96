/*
 * Extends Cassa with the data of one penalty: a document text, an agency-advance flag, a service,
 * an optional amount, an optional payment type id and a deposit flag. Each setter stores its value
 * and passes the property name to OnPropertyChanged.
 */
using Libreria;

namespace Prenotazioni.Model
{
    public class Penale : Cassa
    {
        /// <summary>
        /// The fields are grouped here ahead of the properties; each one is read and written only
        /// through the property of the matching name below.
        /// </summary>
        private string testodocumento;
        private bool swaccontoagenzia;
        private Servizi servizio;
        /// <summary>
        /// Nullable, so an amount that was never entered stays distinct from zero.
        /// </summary>
        private decimal? importo;
        private int? idtipoincasso;
        /// <summary>
        /// Plain bools default to false, so a new Penale starts with neither the agency-advance
        /// flag nor this flag set.
        /// </summary>
        private bool swscalacaparre;

        public string TestoDocumento
        {
            get
            {
                return testodocumento;
            }

            set
            {
                testodocumento = value;
                OnPropertyChanged("TestoDocumento");
            }
        }

        public bool swAccontoAgenzia
        {
            get
            {
                return swaccontoagenzia;
            }

            set
            {
                swaccontoagenzia = value;
                OnPropertyChanged("swAccontoAgenzia");
            }
        }

        /// <summary>
        /// Holds a whole Servizi object rather than an id; the setter stores the reference as
        /// given.
        /// </summary>
        public Servizi Servizio
        {
            get
            {
                return servizio;
            }

            set
            {
                servizio = value;
                OnPropertyChanged("Servizio");
            }
        }

        public decimal? Importo
        {
            get
            {
                return importo;
            }

            set
            {
                importo = value;
                OnPropertyChanged("Importo");
            }
        }

        public int? IdTipoIncasso
        {
            get
            {
                return idtipoincasso;
            }

            set
            {
                idtipoincasso = value;
                OnPropertyChanged("IdTipoIncasso");
            }
        }

        public bool swScalaCaparre
        {
            get
            {
                return swscalacaparre; 
            }

            set
            {
                swscalacaparre = value;
                OnPropertyChanged("swScalaCaparre");
            }
        }
    }
}
