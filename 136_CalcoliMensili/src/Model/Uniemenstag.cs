/*
 * Holds one amount row classified by a numeric Tipo and a Causale, carrying Importo, Imponibile,
 * Valore and NumeroDipendenti. It can attach to a record through any of three nullable keys. Each
 * setter stores the value and raises OnPropertyChanged with the property name, without validation
 * or cross-checks.
 */
using Libreria;

namespace CalcoliMensili.Model
{
    public class Uniemenstag : ZENRELORModel
    {
        private int id;
        private int? iduniemensdipendenti;
        private short tipo;
        private string? causale;
        private decimal? importo;
        private decimal? imponibile;
        private decimal? valore;
        private decimal? numerodipendenti;
        /// <summary>
        /// IdUniemensdipendenti, IdUniemensazienda and IdUniemensCIGAzienda are all nullable and
        /// independent. Nothing here requires exactly one of them to be set, so callers choosing
        /// the parent must set and read the right key themselves.
        /// </summary>
        private int? iduniemensazienda;
        private int? iduniemenscigazienda;

        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int? IdUniemensdipendenti
        {
            get => iduniemensdipendenti;
            set
            {
                iduniemensdipendenti = value;
                OnPropertyChanged("IdUniemensdipendenti");
            }
        }

        /// <summary>
        /// Tipo is a non-nullable short, so a new object has Tipo 0 until it is assigned.
        /// </summary>
        [CifreIntere(3)]
        public short Tipo
        {
            get => tipo;
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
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
        /// The four amounts are nullable and unrelated in this class; no property is computed from
        /// another, so each must be set explicitly.
        /// </summary>
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? Importo
        {
            get => importo;
            set
            {
                importo = value;
                OnPropertyChanged("Importo");
            }
        }


        [CifreIntere(5), CifreDecimali(2)]
        public decimal? Imponibile
        {
            get => imponibile;
            set
            {
                imponibile = value;
                OnPropertyChanged("Imponibile");
            }
        }

        [CifreIntere(5), CifreDecimali(2)]
        public decimal? Valore
        {
            get => valore;
            set
            {
                valore = value;
                OnPropertyChanged("Valore");
            }
        }

        /// <summary>
        /// NumeroDipendenti is decimal rather than an integer, so fractional counts such as 2.5 are
        /// stored as given.
        /// </summary>
        [CifreIntere(5), CifreDecimali(2)]
        public decimal? NumeroDipendenti
        {
            get => numerodipendenti;
            set
            {
                numerodipendenti = value;
                OnPropertyChanged("NumeroDipendenti");
            }
        }

        public int? IdUniemensazienda
        {
            get => iduniemensazienda;
            set
            {
                iduniemensazienda = value;
                OnPropertyChanged("IdUniemensazienda");
            }
        }

        public int? IdUniemensCIGAzienda
        {
            get => iduniemenscigazienda;
            set
            {
                iduniemenscigazienda = value;
                OnPropertyChanged("IdUniemensCIGAzienda");
            }
        }
    }
}
