/*
 * Holds one wage-supplement authorisation entry for an employee: a causal code, an authorisation
 * number and a number of hours. Each setter stores the value and then calls the inherited
 * OnPropertyChanged.
 */
using Controlli;
using Libreria;
using System.Data.SqlTypes;
using System.Reflection.Metadata;

namespace Uniemens.Model
{
    public class Uniemensautorizcig : ZENRELORModel
    {
        int id;
        int iduniemensdipendenti;
        string causale;
        string numeroautorizzazione;
        decimal numeroore;
        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                base.OnPropertyChanged("Id");
            }
        }
        public int IdUniemensdipendenti
        {
            get
            {
                return iduniemensdipendenti;
            }
            set
            {
                iduniemensdipendenti = value;
                base.OnPropertyChanged("IdUniemensdipendenti");
            }
        }
        [LunghezzaMax(4)]
        [ToUpper(true)]
        public string Causale
        {
            get
            {
                return causale;
            }
            set
            {
                causale = value;
                base.OnPropertyChanged("Causale");
            }
        }
        /// <summary>
        /// Allows 13 characters, one more than NumeroAutorizzazione on Uniemenscigazienda, and is
        /// marked for upper case.
        /// </summary>
        [LunghezzaMax(13)]
        [ToUpper(true)]
        public string NumeroAutorizzazione
        {
            get
            {
                return numeroautorizzazione;
            }
            set
            {
                numeroautorizzazione = value;
                base.OnPropertyChanged("NumeroAutorizzazione");
            }
        }
        /// <summary>
        /// Declared for four whole and two decimal digits, so at most 9999.99 hours. As a plain
        /// decimal it starts at 0 rather than null.
        /// </summary>
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal NumeroOre
        {
            get
            {
                return numeroore;
            }
            set
            {
                numeroore = value;
                base.OnPropertyChanged("NumeroOre");
            }
        }
    }
}
