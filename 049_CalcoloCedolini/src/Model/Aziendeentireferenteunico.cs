/*
 * A bindable record with four properties; each setter stores its value and calls OnPropertyChanged
 * with the property's name. IdAziendeEnti has the same int type as Aziendeenti.Id, and these
 * records are the items held by Aziendeenti.ListaAziendeEntiReferenteUnico.
 */
using Libreria;
using LibreriaPaghe;

namespace CalcoloCedolini.Model
{

    /// <summary>
    /// Template per la gestione di Aziendeentireferenteunico in formato VM.
    /// </summary>
    public class Aziendeentireferenteunico : ZENRELORModel
    {
        private int id;
        private int idaziendeenti;
        private int cida;
        private string codicefiscale;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int IdAziendeEnti
        {
            get { return idaziendeenti; }
            set
            {
                idaziendeenti = value;
                OnPropertyChanged("IdAziendeEnti");
            }
        }

        /// <summary>
        /// A non-nullable int, so Cida reads 0 until assigned; CifreIntere(11) is declared, but the
        /// setter stores any int.
        /// </summary>
        [CifreIntere(11)]
        public int Cida
        {
            get { return cida; }
            set
            {
                cida = value;
                OnPropertyChanged("Cida");
            }
        }

        /// <summary>
        /// A string, so leading zeros and letters survive; the 16-character limit is declared, not
        /// enforced in the setter.
        /// </summary>
        [LunghezzaMax(16)]
        public string CodiceFiscale
        {
            get { return codicefiscale; }
            set
            {
                codicefiscale = value;
                OnPropertyChanged("CodiceFiscale");
            }
        }

    }
}
