/*
 * Bindable model tying an item, a price list and a quantity tier: each property keeps a private
 * field and raises a change notification named after itself when set. Tier quantity and price are
 * nullable, while the validity dates are non-nullable and read DateTime.MinValue until set.
 */
using Libreria;
using LibreriaMagazzino;
using LibreriaMagazzino.Model;
using System;
using static Libreria.GestioneDB;

namespace Articoli.Model
{
    /// <summary>
    /// One quantity tier of an item's price in a sales price list, with bridator validity period and
    /// unit of measure.
    /// </summary>
    public class Listini : ZENRELORModel
    {
        #region declarations
        private int idarticolo;
        private int idscaglione;
        private decimal? quantitaScaglione;
        private decimal? prezzoscaglione;
        private DateTime datainiziovalidita;
        private DateTime datafinevalidita;
        private int idlistino;
        private string codicelistino;
        private string descrizione;
        private bool? swprezziivati;
        private int? idunitamisura;
        private string um;
        #endregion

        #region Overrides
        #endregion
        #region Metodi
        #endregion

        #region Properties
        public int IdArticolo
        {
            get { return idarticolo; }
            set
            {
                // Every setter stores first and notifies second, passing the property name as a
                // literal string; renaming a property without that string leaves bound views
                // unaware of changes.
                idarticolo = value;
                OnPropertyChanged("IdArticolo");
            }
        }

        /// <summary>
        /// IdScaglione is a separate integer from QuantitaScaglione; nothing here links the two.
        /// </summary>
        public int IdScaglione
        {
            get { return idscaglione; }
            set
            {
                idscaglione = value;
                OnPropertyChanged("IdScaglione");
            }
        }

        /// <summary>
        /// A null quantity or price means the tier value is unset; nothing here orders or compares
        /// tiers, so their order is left to callers.
        /// </summary>
        public decimal? QuantitaScaglione
        {
            get { return quantitaScaglione; }
            set
            {
                quantitaScaglione = value;
                OnPropertyChanged("QuantitaScaglione");
            }
        }

        public decimal? PrezzoScaglione
        {
            get { return prezzoscaglione; }
            set
            {
                prezzoscaglione = value;
                OnPropertyChanged("PrezzoScaglione");
            }
        }
        /// <summary>
        /// No check keeps DataInizioValidita before DataFineValidita; both accept any date.
        /// </summary>
        public DateTime DataInizioValidita
        {
            get { return datainiziovalidita; }
            set
            {
                datainiziovalidita = value;
                OnPropertyChanged("DataInizioValidita");
            }
        }

        public DateTime DataFineValidita
        {
            get { return datafinevalidita; }
            set
            {
                datafinevalidita = value;
                OnPropertyChanged("DataFineValidita");
            }
        }

        public int IdListino
        {
            get { return idlistino; }
            set
            {
                idlistino = value;
                OnPropertyChanged("IdListino");
            }
        }

        /// <summary>
        /// CodiceListino and Descrizione carry list text beside IdListino; setting the key does not
        /// fill them.
        /// </summary>
        public string CodiceListino
        {
            get { return codicelistino; }
            set
            {
                codicelistino = value;
                OnPropertyChanged("CodiceListino");
            }
        }

        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        /// <summary>
        /// Nullable, so a null flag stays distinct from false for callers reading it.
        /// </summary>
        public bool? swPrezziIvati
        {
            get { return swprezziivati; }
            set
            {
                swprezziivati = value;
                OnPropertyChanged("swPrezziIvati");
            }
        }

        /// <summary>
        /// Key of the unit of measure, with UM holding bridator code for display.
        /// </summary>
        public int? IdUnitaMisura
        {
            get { return idunitamisura; }
            set
            {
                idunitamisura = value;
                OnPropertyChanged("IdUnitaMisura");
            }
        }

        /// <summary>
        /// Setting IdUnitaMisura does not change UM, so key and code agree only if both are set.
        /// </summary>
        public string UM
        {
            get { return um; }
            set
            {
                um = value;
                OnPropertyChanged("UM");
            }
        }

        #endregion
    }
}
