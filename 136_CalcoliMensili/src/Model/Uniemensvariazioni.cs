/*
 * Holds one variation row for a record referenced by IdUniemensdipendenti, with an AnnoMese
 * string, a Matricola, an Imponibile, a Contributo, three Qualifica codes, TipoContribuzione,
 * TipoLavoratore and Causale. Each setter stores the value and raises OnPropertyChanged with the
 * property name. No setter checks or normalises the value: the ToUpper and length attributes are
 * attached metadata that the setters do not apply. As a result, a lower-case value assigned in
 * code stays lower case unless other code reads the attributes.
 */
using Libreria;

namespace CalcoliMensili.Model
{
    public class Uniemensvariazioni : ZENRELORModel
    {
        private int id;
        private int iduniemensdipendenti;
        private string? annomese;
        private string? matricola;
        private int? imponibile;
        private decimal? contributo;
        private string? qualifica1;
        private string? qualifica2;
        private string? qualifica3;
        private string? tipocontribuzione;
        private string? tipolavoratore;
        private string? causale;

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

        [LunghezzaMax(7)]
        public string? AnnoMese
        {
            get => annomese;
            set
            {
                annomese = value;
                OnPropertyChanged("AnnoMese");
            }
        }

        [LunghezzaMax(13), ToUpper(true)]
        public string? Matricola
        {
            get => matricola;
            set
            {
                matricola = value;
                OnPropertyChanged("Matricola");
            }
        }

        /// <summary>
        /// Imponibile is a nullable int, so it holds whole amounts only, while Contributo is a
        /// nullable decimal. A fractional taxable amount must be rounded by the caller before it is
        /// stored here.
        /// </summary>
        [CifreIntere(5)]
        public int? Imponibile
        {
            get => imponibile;
            set
            {
                imponibile = value;
                OnPropertyChanged("Imponibile");
            }
        }

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? Contributo
        {
            get => contributo;
            set
            {
                contributo = value;
                OnPropertyChanged("Contributo");
            }
        }

        /// <summary>
        /// Qualifica1, Qualifica2 and Qualifica3 are three independent nullable one-character
        /// fields, and any of them can be set or left null on its own.
        /// </summary>
        [LunghezzaMax(1), ToUpper(true)]
        public string? Qualifica1
        {
            get => qualifica1;
            set
            {
                qualifica1 = value;
                OnPropertyChanged("Qualifica1");
            }
        }

        [LunghezzaMax(1), ToUpper(true)]
        public string? Qualifica2
        {
            get => qualifica2;
            set
            {
                qualifica2 = value;
                OnPropertyChanged("Qualifica2");
            }
        }

        [LunghezzaMax(1), ToUpper(true)]
        public string? Qualifica3
        {
            get => qualifica3;
            set
            {
                qualifica3 = value;
                OnPropertyChanged("Qualifica3");
            }
        }

        [LunghezzaMax(2), ToUpper(true)]
        public string? TipoContribuzione
        {
            get => tipocontribuzione;
            set
            {
                tipocontribuzione = value;
                OnPropertyChanged("TipoContribuzione");
            }
        }

        [LunghezzaMax(2), ToUpper(true)]
        public string? TipoLavoratore
        {
            get => tipolavoratore;
            set
            {
                tipolavoratore = value;
                OnPropertyChanged("TipoLavoratore");
            }
        }

        /// <summary>
        /// Causale carries LunghezzaMax(6) without ToUpper, unlike the other code fields in this
        /// class.
        /// </summary>
        [LunghezzaMax(6)]
        public string? Causale
        {
            get => causale;
            set
            {
                causale = value;
                OnPropertyChanged("Causale");
            }
        }
    }
}
