/*
 * Holds one company-level monthly return keyed by IdAziendeEnti, Anno and Mese. It carries worker
 * counts, debit and credit totals, a balance, and two child collections, Tags and
 * UniemensCIGAzienda. Every property uses the store-then-notify setter and none is computed from
 * another, so related figures must each be assigned. Amounts are whole ints rather than decimals,
 * unlike the monetary fields of Deleghe and Tributi.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;

namespace CalcoliMensili.Model
{
    public class Uniemensazienda : ZENRELORModel
    {
        private int id;
        private int idaziendeenti;
        /// <summary>
        /// Anno is a short and Mese a byte, so Mese can hold 0 to 255; no setter limits it to 1 to
        /// 12.
        /// </summary>
        private short anno;
        private byte mese;
        private DateTime? dataesecutivita;
        /// <summary>
        /// swTrattQuotaLav is a plain bool, unlike the nullable flags in the other models, so it
        /// cannot record an unset state and defaults to false.
        /// </summary>
        private bool swtrattquotalav;
        private short numerolavoratori;
        private short forzaaziendale;
        private string fondointerprofrevoca;
        private short numerodenuncieindividuali;
        private int totaleadebito;
        private int totaleacredito;
        /// <summary>
        /// Saldo is stored, not derived: setting TotaleADebito to 500 and TotaleACredito to 200
        /// leaves Saldo at whatever it held before, and raises no Saldo notification, until Saldo
        /// itself is assigned.
        /// </summary>
        private int saldo;
        /// <summary>
        /// Both collections start null; Tags and UniemensCIGAzienda return null until a collection
        /// is assigned.
        /// </summary>
        private ObservableCollection<Uniemenstag> tags;
        private ObservableCollection<Uniemenscigazienda> uniemenscigazienda;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }
        public int IdAziendeEnti
        {
            get { return idaziendeenti; }
            set { idaziendeenti = value; OnPropertyChanged("IdAziendeEnti"); }
        }
        [CifreIntere(4)]
        public short Anno
        {
            get { return anno; }
            set { anno = value; OnPropertyChanged("Anno"); }
        }
        [CifreIntere(2)]
        public byte Mese
        {
            get { return mese; }
            set { mese = value; OnPropertyChanged("Mese"); }
        }
        public DateTime? DataEsecutivita
        {
            get { return dataesecutivita; }
            set { dataesecutivita = value; OnPropertyChanged("DataEsecutivita"); }
        }
        public bool swTrattQuotaLav
        {
            get { return swtrattquotalav; }
            set { swtrattquotalav = value; OnPropertyChanged("swTrattQuotaLav"); }
        }
        public short NumeroLavoratori
        {
            get { return numerolavoratori; }
            set { numerolavoratori = value; OnPropertyChanged("NumeroLavoratori"); }
        }
        public short ForzaAziendale
        {
            get { return forzaaziendale; }
            set { forzaaziendale = value; OnPropertyChanged("ForzaAziendale"); }
        }
        [LunghezzaMax(4)]
        public string FondoInterprofRevoca
        {
            get { return fondointerprofrevoca; }
            set { fondointerprofrevoca = value; OnPropertyChanged("FondoInterprofRevoca"); }
        }
        public short NumeroDenuncieIndividuali
        {
            get { return numerodenuncieindividuali; }
            set { numerodenuncieindividuali = value; OnPropertyChanged("NumeroDenuncieIndividuali"); }
        }
        [CifreIntere(6)]
        public int TotaleADebito
        {
            get { return totaleadebito; }
            set { totaleadebito = value; OnPropertyChanged("TotaleADebito"); }
        }
        [CifreIntere(6)]
        public int TotaleACredito
        {
            get { return totaleacredito; }
            set { totaleacredito = value; OnPropertyChanged("TotaleACredito"); }
        }
        public int Saldo
        {
            get { return saldo; }
            set { saldo = value; OnPropertyChanged("Saldo"); }
        }
        public ObservableCollection<Uniemenstag> Tags
        {
            get { return tags; }
            set { tags = value; OnPropertyChanged("Tags"); }
        }
        public ObservableCollection<Uniemenscigazienda> UniemensCIGAzienda
        {
            get { return uniemenscigazienda; }
            set { uniemenscigazienda = value; OnPropertyChanged("UniemensCIGAzienda"); }
        }
    }
}
