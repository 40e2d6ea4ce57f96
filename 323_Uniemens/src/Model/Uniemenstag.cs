/*
 * Represents one tag line: a type, an upper-case causal code with its description, an amount, a
 * taxable base, a value and an employee count, with change notification on each setter. Three
 * nullable keys let a line hang off an employee record, a company row or a company wage-supplement
 * entry. Lists that hold such lines include Uniemens.Ttag and Uniemenscigazienda.Tags.
 */
using Controlli;
using Libreria;
using System;
using System.Data.SqlTypes;

namespace Uniemens.Model
{
    public class Uniemenstag : ZENRELORModel
    {
        int id;
        int? iduniemensdipendenti;
        Int16 tipo;
        string causale;
        string causaledescrizione;
        decimal? importo;
        decimal? imponibile;
        decimal? valore;
        decimal? numerodipendenti;
        Int32? iduniemensazienda;
        Int32? iduniemenscigazienda;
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
        public int? IdUniemensdipendenti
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
        /// <summary>
        /// A non-nullable short declared for three whole digits, so it reads 0 until set.
        /// </summary>
        [CifreIntere(3)]
        public Int16 Tipo
        {
            get
            {
                return tipo;
            }
            set
            {
                tipo = value;
                base.OnPropertyChanged("Tipo");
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
        public string CausaleDescrizione
        {
            get
            {
                return causaledescrizione;
            }
            set
            {
                causaledescrizione = value;
                base.OnPropertyChanged("CausaleDescrizione");
            }
        }
        /// <summary>
        /// Importo, Imponibile and Valore are each declared for six whole and two decimal digits,
        /// so at most 999999.99.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? Importo
        {
            get
            {
                return importo;
            }
            set
            {
                importo = value;
                base.OnPropertyChanged("Importo");
            }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? Imponibile
        {
            get
            {
                return imponibile;
            }
            set
            {
                imponibile = value;
                base.OnPropertyChanged("Imponibile");
            }
        }
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? Valore
        {
            get
            {
                return valore;
            }
            set
            {
                valore = value;
                base.OnPropertyChanged("Valore");
            }
        }
        /// <summary>
        /// A decimal head count with two decimals, so a fractional value such as 2.50 can be held.
        /// </summary>
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? NumeroDipendenti
        {
            get
            {
                return numerodipendenti;
            }
            set
            {
                numerodipendenti = value;
                base.OnPropertyChanged("NumeroDipendenti");
            }
        }
        public Int32? IdUniemensazienda
        {
            get
            {
                return iduniemensazienda;
            }
            set
            {
                iduniemensazienda = value;
                base.OnPropertyChanged("IdUniemensazienda");
            }
        }
        /// <summary>
        /// Nullable. It can hold the Id of a Uniemenscigazienda entry, the type whose Tags
        /// collection holds these lines.
        /// </summary>
        public Int32? IdUniemensCIGAzienda
        {
            get
            {
                return iduniemenscigazienda;
            }
            set
            {
                iduniemenscigazienda = value;
                base.OnPropertyChanged("IdUniemensCIGAzienda");
            }
        }
    }
}
