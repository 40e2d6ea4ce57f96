/*
 * Holds one row of data as a flat set of properties, each backed by a private field, with no
 * validation, defaults or derived values of its own. Every setter stores the value first and then
 * calls the inherited OnPropertyChanged with the property name as a string literal, so a listener
 * that reads the property in response already sees the new value. Nothing here relates one
 * property to another: any link between the quantities, prices, discounts and the colour must be
 * kept by whoever fills the object.
 */
using Libreria;
using System;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace LibreriaMagazzino.Model
{
    /// <summary>
    /// OnPropertyChanged comes from ZENRELORModel, and no setter compares the old and new values,
    /// so assigning the same value again still raises the notification.
    /// </summary>
    public class ArticoliEvadere : ZENRELORModel
    {
        private int id;

        public int Id
        {
            get { return id; }
            // The literal must match the property name exactly; if the property is renamed and the
            // string is not, the notification names a property that no longer exists.
            set { id = value; OnPropertyChanged("Id"); }
        }

        private int idmovimentomagazzino;

        public int IdMovimentoMagazzino
        {
            get { return idmovimentomagazzino; }
            set { idmovimentomagazzino = value; OnPropertyChanged("IdMovimentoMagazzino"); }
        }

        private int rigo;

        public int Rigo
        {
            get { return rigo; }
            set { rigo = value; OnPropertyChanged("Rigo"); }
        }

        private string tiporigo;

        public string TipoRigo
        {
            get { return tiporigo; }
            set { tiporigo = value; OnPropertyChanged("TipoRigo"); }
        }

        /// <summary>
        /// Nullable, unlike Id and IdMovimentoMagazzino, so a row can exist without a value here
        /// and readers must check for null before using it.
        /// </summary>
        private int? idarticolo;

        public int? IdArticolo
        {
            get { return idarticolo; }
            set { idarticolo = value; OnPropertyChanged("IdArticolo"); }
        }

        private string descrizionerigo;

        public string DescrizioneRigo
        {
            get { return descrizionerigo; }
            set { descrizionerigo = value; OnPropertyChanged("DescrizioneRigo"); }
        }

        private int? idunitamisura;

        public int? IdUnitaMisura
        {
            get { return idunitamisura; }
            set { idunitamisura = value; OnPropertyChanged("IdUnitaMisura"); }
        }

        /// <summary>
        /// Stored as given and never applied to any quantity by this class, so null and zero reach
        /// consumers unchanged.
        /// </summary>
        private decimal? coefficientecaricoscarico;

        public decimal? CoefficienteCaricoScarico
        {
            get { return coefficientecaricoscarico; }
            set { coefficientecaricoscarico = value; OnPropertyChanged("CoefficienteCaricoScarico"); }
        }

        private int? iddeposito;

        public int? IdDeposito
        {
            get { return iddeposito; }
            set { iddeposito = value; OnPropertyChanged("IdDeposito"); }
        }

        private decimal? quantitaimputata;

        public decimal? QuantitaImputata
        {
            get { return quantitaimputata; }
            set { quantitaimputata = value; OnPropertyChanged("QuantitaImputata"); }
        }

        /// <summary>
        /// The three numbered values are independent fields; nothing here sums them or keeps them
        /// in step with QuantitaImputata or Quantita.
        /// </summary>
        private decimal? quantitamisura01;

        public decimal? QuantitaMisura01
        {
            get { return quantitamisura01; }
            set { quantitamisura01 = value; OnPropertyChanged("QuantitaMisura01"); }
        }

        private decimal? quantitamisura02;

        public decimal? QuantitaMisura02
        {
            get { return quantitamisura02; }
            set { quantitamisura02 = value; OnPropertyChanged("QuantitaMisura02"); }
        }

        private decimal? quantitamisura03;

        public decimal? QuantitaMisura03
        {
            get { return quantitamisura03; }
            set { quantitamisura03 = value; OnPropertyChanged("QuantitaMisura03"); }
        }

        private decimal? prezzounitarioimputato;

        public decimal? PrezzoUnitarioImputato
        {
            get { return prezzounitarioimputato; }
            set { prezzounitarioimputato = value; OnPropertyChanged("PrezzoUnitarioImputato"); }
        }

        /// <summary>
        /// The numbered discounts and ScontoImporto are stored separately and no discounted price
        /// is computed here, so the order in which they apply is decided by the consumer.
        /// </summary>
        private decimal? sconto01;

        public decimal? Sconto01
        {
            get { return sconto01; }
            set { sconto01 = value; OnPropertyChanged("Sconto01"); }
        }

        private decimal? sconto02;

        public decimal? Sconto02
        {
            get { return sconto02; }
            set { sconto02 = value; OnPropertyChanged("Sconto02"); }
        }

        private decimal? sconto03;

        public decimal? Sconto03
        {
            get { return sconto03; }
            set { sconto03 = value; OnPropertyChanged("Sconto03"); }
        }

        private decimal? scontoimporto;

        public decimal? ScontoImporto
        {
            get { return scontoimporto; }
            set { scontoimporto = value; OnPropertyChanged("ScontoImporto"); }
        }

        private string codiceiva;

        public string CodiceIva
        {
            get { return codiceiva; }
            set { codiceiva = value; OnPropertyChanged("CodiceIva"); }
        }

        private int? idsottoconto;

        public int? IdSottoconto
        {
            get { return idsottoconto; }
            set { idsottoconto = value; OnPropertyChanged("IdSottoconto"); }
        }


        private decimal? quantita;

        public decimal? Quantita
        {
            get { return quantita; }
            set { quantita = value; OnPropertyChanged("Quantita"); }
        }

        private decimal? prezzounitario;

        public decimal? PrezzoUnitario
        {
            get { return prezzounitario; }
            set { prezzounitario = value; OnPropertyChanged("PrezzoUnitario"); }
        }

        /// <summary>
        /// A separate field rather than a value derived from PrezzoUnitario and CodiceIva, so the
        /// two prices can disagree if only one is assigned.
        /// </summary>
        private decimal? prezzounitarioivato;

        public decimal? PrezzoUnitarioIvato
        {
            get { return prezzounitarioivato; }
            set { prezzounitarioivato = value; OnPropertyChanged("PrezzoUnitarioIvato"); }
        }

        private string descrizionetiporigo;

        public string DescrizioneTipoRigo
        {
            get { return descrizionetiporigo; }
            set { descrizionetiporigo = value; OnPropertyChanged("DescrizioneTipoRigo"); }
        }

        private string descrizionemovimento;

        public string DescrizioneMovimento
        {
            get { return descrizionemovimento; }
            set { descrizionemovimento = value; OnPropertyChanged("DescrizioneMovimento"); }
        }

        /// <summary>
        /// Nullable while QuantitaEvasa below is not: a new object reads null here but 0 there, and
        /// QuantitaEvadere - QuantitaEvasa then gives null under C# lifted arithmetic, not a
        /// number.
        /// </summary>
        private decimal? quantitaevadere;

        public decimal? QuantitaEvadere
        {
            get { return quantitaevadere; }
            set { quantitaevadere = value; OnPropertyChanged("QuantitaEvadere"); }
        }


        private decimal quantitaevasa;

        public decimal QuantitaEvasa
        {
            get { return quantitaevasa; }
            set { quantitaevasa = value; OnPropertyChanged("QuantitaEvasa"); }
        }


        /// <summary>
        /// DateTime is a value type, so a date that was never assigned reads as DateTime.MinValue
        /// rather than null.
        /// </summary>
        private DateTime datadocumento;

        public DateTime DataDocumento
        {
            get { return datadocumento; }
            set { datadocumento = value; OnPropertyChanged("DataDocumento"); }
        }

        private string numerodocumento;

        public string NumeroDocumento
        {
            get { return numerodocumento; }
            set { numerodocumento = value; OnPropertyChanged("NumeroDocumento"); }
        }

        private string codiceUM;

        public string CodiceUM
        {
            get { return codiceUM; }
            set { codiceUM = value; OnPropertyChanged("CodiceUM"); }
        }

        private decimal? esistenza;

        public decimal? Esistenza
        {
            get { return esistenza; }
            set { esistenza = value; OnPropertyChanged("Esistenza"); }
        }

        /// <summary>
        /// A WPF Brush, a view object rather than data; it starts as null and this class never sets
        /// it from Esistenza, so whatever colours the row must assign it.
        /// </summary>
        private System.Windows.Media.Brush coloreesistenzaback;

        public System.Windows.Media.Brush ColoreEsistenzaBack
        {
            get { return coloreesistenzaback; }
            set { coloreesistenzaback = value; OnPropertyChanged("ColoreEsistenzaBack"); }
        }

        /// <summary>
        /// Defaults to false; because each assignment notifies, setting it on every row of a list
        /// raises one event per row.
        /// </summary>
        private bool swselezione;

        public bool swSelezione
        {
            get { return swselezione; }
            set { swselezione = value; OnPropertyChanged("swSelezione"); }
        }



    }
}
