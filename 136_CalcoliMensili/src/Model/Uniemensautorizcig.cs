/*
 * Holds one row linking a record referenced by IdUniemensdipendenti to a Causale, a
 * NumeroAutorizzazione and a NumeroOre amount. Each setter stores the value and raises
 * OnPropertyChanged with the property name, without checking the value or the attributes.
 */
using Libreria;

namespace CalcoliMensili.Model
{
    public class Uniemensautorizcig : ZENRELORModel
    {
        private int id;
        private int iduniemensdipendenti;
        private string? causale;
        private string? numeroautorizzazione;
        private decimal numeroore;

        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int IdUniemensdipendenti
        {
            get => iduniemensdipendenti;
            set
            {
                iduniemensdipendenti = value;
                OnPropertyChanged("IdUniemensdipendenti");
            }
        }

        [LunghezzaMax(4), ToUpper(true)]
        public string? Causale
        {
            get => causale;
            set
            {
                causale = value;
                OnPropertyChanged("Causale");
            }
        }

        /// <summary>
        /// Carries LunghezzaMax(13), while Autorizzazionicig.NumeroAutorizzazione carries
        /// LunghezzaMax(16), so values copied between the two classes meet different attached
        /// limits.
        /// </summary>
        [LunghezzaMax(13), ToUpper(true)]
        public string? NumeroAutorizzazione
        {
            get => numeroautorizzazione;
            set
            {
                numeroautorizzazione = value;
                OnPropertyChanged("NumeroAutorizzazione");
            }
        }

        /// <summary>
        /// Stored as decimal, so fractional hours such as 7.5 are kept exactly rather than rounded
        /// as binary floating point would.
        /// </summary>
        [CifreIntere(4), CifreDecimali(2)]
        public decimal NumeroOre
        {
            get => numeroore;
            set
            {
                numeroore = value;
                OnPropertyChanged("NumeroOre");
            }
        }
    }
}
