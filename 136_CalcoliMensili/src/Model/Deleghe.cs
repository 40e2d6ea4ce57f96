/*
 * Represents one payment delegation for a company in a given month and year as a bindable object.
 * Each property setter stores its value and then calls OnPropertyChanged with the property's own
 * name. There is no equality, range or length check in between, so every assignment notifies.
 * Dates, flags and DetrazioneIci are nullable, so an unset value stays apart from a default, while
 * Saldo and the keys start at zero.
 */
using System;
using Libreria;

namespace CalcoliMensili.Model
{
    public class Deleghe : ZENRELORModel
    {
        private int id;
        /// <summary>
        /// IdAzienda is a short, so a company key above 32767 cannot be held here, while Id takes
        /// the full int range.
        /// </summary>
        private short idazienda;
        /// <summary>
        /// Mese and Anno are plain ints and their setters check nothing, so a month of 0 or 13 is
        /// stored and notified like any other value.
        /// </summary>
        private int mese;
        private int anno;
        private int numero;
        private decimal saldo;
        private string tipoversamento;
        /// <summary>
        /// Null means no payment date has been set; test HasValue before using the date.
        /// </summary>
        private DateTime? dataversamento;
        private string iban;
        private bool? swblocco;
        private bool? swstampa;
        private bool? swnoannosolare;
        private string codiceufficio;
        private string codiceatto;
        private decimal? detrazioneici;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }
        public short IdAzienda
        {
            get { return idazienda; }
            set { idazienda = value; OnPropertyChanged("IdAzienda"); }
        }
        public int Mese
        {
            get { return mese; }
            set { mese = value; OnPropertyChanged("Mese"); }
        }
        public int Anno
        {
            get { return anno; }
            set { anno = value; OnPropertyChanged("Anno"); }
        }
        public int Numero
        {
            get { return numero; }
            set { numero = value; OnPropertyChanged("Numero"); }
        }
        /// <summary>
        /// Saldo is non-nullable, so a new instance reports 0 rather than no balance. The digit
        /// attributes are only declared here, and the setter stores any decimal it is given.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal Saldo
        {
            get { return saldo; }
            set { saldo = value; OnPropertyChanged("Saldo"); }
        }
        [LunghezzaMax(1)]
        public string TipoVersamento
        {
            get { return tipoversamento; }
            set { tipoversamento = value; OnPropertyChanged("TipoVersamento"); }
        }
        public DateTime? DataVersamento
        {
            get { return dataversamento; }
            set { dataversamento = value; OnPropertyChanged("DataVersamento"); }
        }
        [LunghezzaMax(27)]
        public string Iban
        {
            get { return iban; }
            set { iban = value; OnPropertyChanged("Iban"); }
        }
        public bool? swBlocco
        {
            get { return swblocco; }
            set { swblocco = value; OnPropertyChanged("swBlocco"); }
        }
        public bool? swStampa
        {
            get { return swstampa; }
            set { swstampa = value; OnPropertyChanged("swStampa"); }
        }
        public bool? swNoAnnoSolare
        {
            get { return swnoannosolare; }
            set { swnoannosolare = value; OnPropertyChanged("swNoAnnoSolare"); }
        }
        [LunghezzaMax(3)]
        public string CodiceUfficio
        {
            get { return codiceufficio; }
            set { codiceufficio = value; OnPropertyChanged("CodiceUfficio"); }
        }
        [LunghezzaMax(11)]
        public string CodiceAtto
        {
            get { return codiceatto; }
            set { codiceatto = value; OnPropertyChanged("CodiceAtto"); }
        }
        /// <summary>
        /// Unlike Saldo, DetrazioneIci is nullable, so a missing deduction (null) and a zero
        /// deduction (0) stay distinct.
        /// </summary>
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? DetrazioneIci
        {
            get { return detrazioneici; }
            set { detrazioneici = value; OnPropertyChanged("DetrazioneIci"); }
        }
    }
}
