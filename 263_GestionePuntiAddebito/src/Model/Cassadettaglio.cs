/*
 * Represents one detail line of a till document as observable data. Each property setter stores
 * its field and raises OnPropertyChanged with the property's name, and nothing here computes or
 * validates values. Quantita, ValoreUnitario, Valore, Sconto and ImportoOmaggio are independent
 * fields, so setting one leaves the others unchanged. Every amount is nullable, so an unset value
 * stays null rather than zero.
 */
using Libreria;
using System;

namespace GestionePuntiAddebito.Model
{
    /// <summary>
    /// The string passed to OnPropertyChanged repeats each property's name, and the compiler does
    /// not check it, so renaming a property means changing that literal as well.
    /// </summary>
    public class Cassadettaglio : Libreria.ZENRELORModel
    {
        #region Variabili
        private Int32 id;
        private Int32 idcassa;
        private String tipo;
        private String descrizione;
        private Int32? idservizi;
        private Int32? idreparto;
        private Int32? idcassaacconti;
        private Decimal? quantita;
        private Decimal? valoreunitario;
        private Decimal? valore;
        private String codiceiva;
        private Int16? numeroospiti;
        private Int16? ordine;
        private Int32? idcassadifferita;
        private Decimal? sconto;
        private String descrizionevisuale;
        private Decimal? importoomaggio;
        private Decimal? scontoevidenziato;

        #endregion Variabili

        #region Property

        public Int32 Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        public Int32 IdCassa
        {
            get { return idcassa; }
            set { idcassa = value; OnPropertyChanged("IdCassa"); }
        }

        [Libreria.LunghezzaMax(1)]
        public String Tipo
        {
            get { return tipo; }
            set { tipo = value; OnPropertyChanged("Tipo"); }
        }

        [Libreria.LunghezzaMax(60)]
        public String Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        public Int32? IdServizi
        {
            get { return idservizi; }
            set { idservizi = value; OnPropertyChanged("IdServizi"); }
        }

        public Int32? IdReparto
        {
            get { return idreparto; }
            set { idreparto = value; OnPropertyChanged("IdReparto"); }
        }

        public Int32? IdCassaAcconti
        {
            get { return idcassaacconti; }
            set { idcassaacconti = value; OnPropertyChanged("IdCassaAcconti"); }
        }

        [Libreria.CifreIntere(4)]
        [Libreria.CifreDecimali(2)]
        public Decimal? Quantita
        {
            get { return quantita; }
            set { quantita = value; OnPropertyChanged("Quantita"); }
        }

        [Libreria.CifreIntere(6)]
        [Libreria.CifreDecimali(2)]
        public Decimal? ValoreUnitario
        {
            get { return valoreunitario; }
            set { valoreunitario = value; OnPropertyChanged("ValoreUnitario"); }
        }

        [Libreria.CifreIntere(6)]
        [Libreria.CifreDecimali(2)]
        public Decimal? Valore
        {
            // Valore is stored as given and is not derived here from Quantita times
            // ValoreUnitario, so any consistency between the three values depends on whoever sets
            // them.
            get { return valore; }
            set { valore = value; OnPropertyChanged("Valore"); }
        }

        [Libreria.LunghezzaMax(10)]
        public String CodiceIva
        {
            get { return codiceiva; }
            set { codiceiva = value; OnPropertyChanged("CodiceIva"); }
        }

        public Int16? NumeroOspiti
        {
            get { return numeroospiti; }
            set { numeroospiti = value; OnPropertyChanged("NumeroOspiti"); }
        }

        public Int16? Ordine
        {
            get { return ordine; }
            set { ordine = value; OnPropertyChanged("Ordine"); }
        }

        public Int32? IdCassaDifferita
        {
            get { return idcassadifferita; }
            set { idcassadifferita = value; OnPropertyChanged("IdCassaDifferita"); }
        }

        /// <summary>
        /// Unlike the amounts above, Sconto, ImportoOmaggio and ScontoEvidenziato carry no digit
        /// attributes.
        /// </summary>
        public Decimal? Sconto
        {
            get { return sconto; }
            set { sconto = value; OnPropertyChanged("Sconto"); }
        }

        public String DescrizioneVisuale
        {
            get { return descrizionevisuale; }
            set { descrizionevisuale = value; OnPropertyChanged("DescrizioneVisuale"); }
        }

        public Decimal? ImportoOmaggio
        {
            get { return importoomaggio; }
            set { importoomaggio = value; OnPropertyChanged("ImportoOmaggio"); }
        }

        public Decimal? ScontoEvidenziato
        {
            get { return scontoevidenziato; }
            set { scontoevidenziato = value; OnPropertyChanged("ScontoEvidenziato"); }
        }

        #endregion Property

        /// <summary>
        /// Leaves every field at its default: Id and IdCassa are 0, and strings and nullable values
        /// are null.
        /// </summary>
        public Cassadettaglio() { }
    }
}
