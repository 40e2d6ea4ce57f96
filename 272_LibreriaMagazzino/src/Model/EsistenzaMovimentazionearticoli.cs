/*
 * Describes one stock position of an article in a deposit. It pairs the load the stock comes from
 * (date, number, supplier, purchase price, lot, serial, expiry and the two fishing codes) with the
 * matching unload data and the quantities on each side. Every stored property writes its field and
 * then calls the inherited OnPropertyChanged. The only derived value is ColoreFore, a WPF brush
 * chosen from QuantitaScaricata. The QuantitaScaricata setter is the only one that also notifies
 * for another property.
 */
using Libreria;
using System;
using System.Windows.Media;

namespace LibreriaMagazzino.Model
{
    [Serializable]
    public class EsistenzaMovimentazionearticoli : ZENRELORModel
    {
        int idarticolo;
        public int IdArticolo
        {
            get { return idarticolo; }
            set
            {
                idarticolo = value;
                OnPropertyChanged();
            }
        }
        int iddeposito;
        public int IdDeposito
        {
            get { return iddeposito; }
            set
            {
                iddeposito = value;
                OnPropertyChanged();
            }
        }
        string deposito;
        public string Deposito
        {
            get { return deposito; }
            set
            {
                deposito = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// DataCarico and DataScarico are non-nullable, so an unset one holds DateTime.MinValue
        /// rather than null, unlike DataScadenza and DataFornitore.
        /// </summary>
        DateTime datacarico;
        public DateTime DataCarico
        {
            get { return datacarico; }
            set
            {
                datacarico = value;
                OnPropertyChanged();
            }
        }
        string numerocarico;
        public string NumeroCarico
        {
            get { return numerocarico; }
            set
            {
                numerocarico = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// IdFornitore is nullable while Fornitore is a free string; the two are set independently,
        /// and nothing here keeps them consistent.
        /// </summary>
        int? idfornitore;
        public int? IdFornitore
        {
            get { return idfornitore; }
            set
            {
                idfornitore = value;
                OnPropertyChanged();
            }
        }
        decimal prezzoacquisto;
        public decimal PrezzoAcquisto
        {
            get { return prezzoacquisto; }
            set
            {
                prezzoacquisto = value;
                OnPropertyChanged();
            }
        }
        string fornitore;
        public string Fornitore
        {
            get { return fornitore; }
            set
            {
                fornitore = value;
                OnPropertyChanged();
            }
        }
        DateTime datascarico;
        public DateTime DataScarico
        {
            get { return datascarico; }
            set
            {
                datascarico = value;
                OnPropertyChanged();
            }
        }
        DateTime? datascadenza;
        public DateTime? DataScadenza
        {
            get { return datascadenza; }
            set
            {
                datascadenza = value;
                OnPropertyChanged();
            }
        }
        string lotto;
        public string Lotto
        {
            get { return lotto; }
            set
            {
                lotto = value;
                OnPropertyChanged();
            }
        }
        string matricola;
        public string Matricola
        {
            get { return matricola; }
            set
            {
                matricola = value;
                OnPropertyChanged();
            }

        }
        string codiceoriginepesca;
        public string CodiceOriginePesca
        {
            get { return codiceoriginepesca; }
            set
            {
                codiceoriginepesca = value;
                OnPropertyChanged();
            }
        }
        string codicemodalitapesca;
        public string CodiceModalitaPesca
        {
            get { return codicemodalitapesca; }
            set
            {
                codicemodalitapesca = value;
                OnPropertyChanged();
            }
        }
        decimal quantitacarico;
        public decimal QuantitaCarico
        {
            get { return quantitacarico; }
            set
            {
                quantitacarico = value;
                OnPropertyChanged();
            }
        }
        decimal quantitascarico;
        public decimal QuantitaScarico
        {
            get { return quantitascarico; }
            set
            {
                quantitascarico = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// Stored as assigned: it is not recalculated from QuantitaCarico and QuantitaScarico, so
        /// whoever fills the row must set it.
        /// </summary>
        decimal esistenza;
        public decimal Esistenza
        {
            get { return esistenza; }
            set
            {
                esistenza = value;
                OnPropertyChanged();
            }
        }
        decimal quantitascaricata;
        public decimal QuantitaScaricata
        {
            get { return quantitascaricata; }
            set 
            {
                quantitascaricata = value;
                OnPropertyChanged();
                // ColoreFore is computed from this value, so its notification has to follow here;
                // without it, a bound foreground would keep showing the old colour.
                OnPropertyChanged(nameof(ColoreFore));
            }
        }
        Brush colorefore;
        public Brush ColoreFore
        {
            // Any non-zero QuantitaScaricata, positive or negative, gives Brushes.Red, and zero
            // gives Brushes.Black: 2.5 or -1 turn the row red, while 0 leaves it black. The
            // returned brush depends only on QuantitaScaricata, not on what was last assigned to
            // ColoreFore.
            get { if (QuantitaScaricata != 0) return Brushes.Red; else return Brushes.Black; }
            set
            {
                colorefore = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// DataFornitore and NumeroFornitore are kept apart from the load's own DataCarico and
        /// NumeroCarico, and DataFornitore may be null.
        /// </summary>
        DateTime? datafornitore;
        public DateTime? DataFornitore
        {
            get { return datafornitore; }
            set
            {
                datafornitore = value;
                OnPropertyChanged();
            }
        }
        string numerofornitore;
        public string NumeroFornitore
        {
            get { return numerofornitore; }
            set
            {
                numerofornitore = value;
                OnPropertyChanged();
            }
        }
    }
}
