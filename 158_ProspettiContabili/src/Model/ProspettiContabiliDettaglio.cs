/*
 * Models one detail row of a summary. A section, an optional sub-section and a line number place
 * the row, and two optional amounts plus a description give its content. IdProspettiContabili
 * holds the int id of the owning header, and every setter calls OnPropertyChanged after storing
 * its value.
 */
using Libreria;

namespace ProspettiContabili.Model
{
    public class ProspettiContabiliDettaglio:ZENRELORModel
    {
        int id, idprospetticontabili;
        string sezione;
        short rigo;
        decimal? valore1;
        decimal? valore2;
        string descrizione;
        byte? sottosezione;

        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int IdProspettiContabili
        {
            get
            {
                return idprospetticontabili;
            }
            set
            {
                idprospetticontabili = value;
                OnPropertyChanged("IdProspettiContabili");
            }
        }

        /// <summary>
        /// Sezione is declared as at most two characters. Together with Rigo and SottoSezione it
        /// places the row, and nothing here makes that combination unique.
        /// </summary>
        [LunghezzaMax(2)]
        public string Sezione
        {
            get
            {
                return sezione;
            }
            set
            {
                sezione = value;
                OnPropertyChanged("Sezione");
            }
        }

        public short Rigo
        {
            get
            {
                return rigo;
            }
            set
            {
                rigo = value;
                OnPropertyChanged("Rigo");
            }
        }

        /// <summary>
        /// Valore1 and Valore2 are declared with six integer and two decimal digits: 123456.78 fits
        /// that shape, while 1234567.0 does not. The decimal? type itself accepts both, and null
        /// leaves the value empty.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? Valore1
        {
            get
            {
                return valore1;
            }
            set
            {
                valore1 = value;
                OnPropertyChanged("Valore1");
            }
        }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? Valore2
        {
            get
            {
                return valore2;
            }
            set
            {
                valore2 = value;
                OnPropertyChanged("Valore2");
            }
        }

        [LunghezzaMax(30)]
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
        /// SottoSezione is byte?, so its values run from 0 to 255 or are null. StampaProspettoSA
        /// exposes a SottoSezione as int?.
        /// </summary>
        public byte? SottoSezione
        {
            get
            {
                return sottosezione;
            }
            set
            {
                sottosezione = value;
                OnPropertyChanged("SottoSezione");
            }
        }
    }
}
