/*
 * Holds one record linked through IdDatiEdiliLavoratore, with a start date, optional start and end
 * days, flags, a one-letter Tipo, and hour and amount figures. Setters store the value and call
 * the base class's OnPropertyChanged. The swInfortunio setter also rewrites Tipo, and the
 * constructor runs that setter once, so a new instance starts with Tipo "M". The indexer requires
 * a nonzero IdDatiEdiliLavoratore and a DataInizio other than DateTime.MinValue.
 */
using System;
using System.ComponentModel;

namespace Edilizia.Model
{
    public class Datiedilimalattia : Libreria.ZENRELORModel, IDataErrorInfo
    {
        private int id;

        public int Id
        {
            get { return id; }
            set { id = value; base.OnPropertyChanged("Id"); }
        }
        private int iddatiedililavoratore;

        public int IdDatiEdiliLavoratore
        {
            get { return iddatiedililavoratore; }
            set { iddatiedililavoratore = value; base.OnPropertyChanged("IdDatiEdiliLavoratore"); }
        }
        private DateTime datainizio;

        /// <summary>
        /// A non-nullable DateTime starts at DateTime.MinValue, which the indexer reads as not
        /// entered.
        /// </summary>
        public DateTime DataInizio
        {
            get { return datainizio; }
            set { datainizio = value; base.OnPropertyChanged("DataInizio"); }
        }
        private int? giornofine;

        /// <summary>
        /// GiornoInizio and GiornoFine are plain int? values with no range check here; null means
        /// the day was not given.
        /// </summary>
        public int? GiornoFine
        {
            get { return giornofine; }
            set { giornofine = value; base.OnPropertyChanged("GiornoFine"); }
        }
        private bool? continuazionemalattia;

        [Libreria.LunghezzaMax(1)]
        public bool? ContinuazioneMalattia
        {
            get { return continuazionemalattia; }
            set { continuazionemalattia = value; base.OnPropertyChanged("ContinuazioneMalattia"); }
        }
        /// <summary>
        /// Tipo is also written by swInfortunio: true gives "I" and false gives "M". Assigning Tipo
        /// directly does not change swInfortunio, so the two can disagree.
        /// </summary>
        private string tipo;

        [Libreria.LunghezzaMax(1)]
        public string Tipo
        {
            get { return tipo; }
            set { tipo = value; base.OnPropertyChanged("Tipo"); }
        }
        private bool? ricaduta;

        [Libreria.LunghezzaMax(1)]
        public bool? Ricaduta
        {
            get { return ricaduta; }
            set { ricaduta = value; base.OnPropertyChanged("Ricaduta"); }
        }
        private int? giornoinizio;

        public int? GiornoInizio
        {
            get { return giornoinizio; }
            set { giornoinizio = value; base.OnPropertyChanged("GiornoInizio"); }
        }
        private decimal? orecarenza;

        [Libreria.CifreIntere(3)]
        [Libreria.CifreDecimali(2)]
        public decimal? OreCarenza
        {
            get { return orecarenza; }
            set { orecarenza = value; base.OnPropertyChanged("OreCarenza"); }
        }
        private decimal? oremalattiainfortunio;

        [Libreria.CifreIntere(3)]
        [Libreria.CifreDecimali(2)]
        public decimal? OreMalattiaInfortunio
        {
            get { return oremalattiainfortunio; }
            set { oremalattiainfortunio = value; base.OnPropertyChanged("OreMalattiaInfortunio"); }
        }
        private decimal? oreassenzeingiustificate;

        [Libreria.CifreIntere(3)]
        [Libreria.CifreDecimali(2)]
        public decimal? OreAssenzeIngiustificate
        {
            get { return oreassenzeingiustificate; }
            set { oreassenzeingiustificate = value; base.OnPropertyChanged("OreAssenzeIngiustificate"); }
        }
        private decimal? conguagliorimborso;

        [Libreria.CifreIntere(5)]
        [Libreria.CifreDecimali(2)]
        public decimal? ConguaglioRimborso
        {
            get { return conguagliorimborso; }
            set { conguagliorimborso = value; base.OnPropertyChanged("ConguaglioRimborso"); }
        }
        #region IDataErrorInfo Membri di

        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // Example: IdDatiEdiliLavoratore 7 and DataInizio left at its default, asked for
                // "Id". The date check clears IsValid, and null comes back because "Id" is not a
                // checked column.
                IsValid = true;

                string err = "Campo obbligatorio";
                string msg = null;

                if (IdDatiEdiliLavoratore == 0) { IsValid = false; if (columnName == "IdDatiEdiliLavoratore") msg = err; }
                if (DataInizio == DateTime.MinValue) { IsValid = false; if (columnName == "DataInizio") msg = err; }

                return msg;
            }
        }

        #endregion
        private bool swinfortunio;

        public bool swInfortunio
        {
            get { return swinfortunio; }
            // Tipo is assigned through bridator property, so a second change notification is raised,
            // this time for Tipo.
            set { swinfortunio = value; base.OnPropertyChanged("swInfortunio"); if (swInfortunio) Tipo = "I"; else Tipo = "M"; }
        }

        public Datiedilimalattia()
        {
            // This goes through the setter rather than the field, so Tipo starts as "M" instead of
            // null. Setting the field directly would leave Tipo null.
            swInfortunio = false;
        }
    }
}
