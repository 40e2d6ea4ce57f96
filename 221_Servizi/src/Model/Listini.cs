/*
 * Price list entry model. Each setter stores its value and then calls OnPropertyChanged with the
 * property's name. No setter checks a value against its Libreria attributes.
 */
namespace Servizi.Model
{
    /// <summary>
    /// A price list entry with length and digit limits on bridator fields.
    /// </summary>
    public class Listini : Libreria.ZENRELORModel
    {
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        private string codice;
        [Libreria.LunghezzaMax(10)]
        public string Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }

        private string descrizione;
        [Libreria.LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        /// <summary>
        /// The five prices share one shape and are all nullable, so null stays distinct from a
        /// price of zero.
        /// </summary>
        private decimal? prezzo;
        [Libreria.CifreIntere(5)]
        [Libreria.CifreDecimali(2)]
        public decimal? Prezzo
        {
            get { return prezzo; }
            set { prezzo = value; OnPropertyChanged("Prezzo"); }
        }        

        private decimal? prezzo1;
        [Libreria.CifreIntere(5)]
        [Libreria.CifreDecimali(2)]
        public decimal? Prezzo1
        {
            get { return prezzo1; }
            set { prezzo1 = value; OnPropertyChanged("Prezzo1"); }
        }

        private decimal? prezzo2;
        [Libreria.CifreIntere(5)]
        [Libreria.CifreDecimali(2)]
        public decimal? Prezzo2
        {
            get { return prezzo2; }
            set { prezzo2 = value; OnPropertyChanged("Prezzo2"); }
        }

        private decimal? prezzo3;
        [Libreria.CifreIntere(5)]
        [Libreria.CifreDecimali(2)]
        public decimal? Prezzo3
        {
            get { return prezzo3; }
            set { prezzo3 = value; OnPropertyChanged("Prezzo3"); }
        }

        private decimal? prezzo4;
        [Libreria.CifreIntere(5)]
        [Libreria.CifreDecimali(2)]
        public decimal? Prezzo4
        {
            get { return prezzo4; }
            set { prezzo4 = value; OnPropertyChanged("Prezzo4"); }
        }

        /// <summary>
        /// DescrizioneSR is a free string with no length attribute, set separately from
        /// Descrizione.
        /// </summary>
        private string descrizionesr;
        public string DescrizioneSR
        {
            get { return descrizionesr; }
            set { descrizionesr = value; OnPropertyChanged("DescrizioneSR"); }
        }

        /// <summary>
        /// This is an auto-property: unlike the others, setting it calls no OnPropertyChanged, so
        /// listeners for changes do not hear of it. A null value leaves the entry without a group
        /// id.
        /// </summary>
        public int? IdGruppoMerce {  get; set; }
    }
}
