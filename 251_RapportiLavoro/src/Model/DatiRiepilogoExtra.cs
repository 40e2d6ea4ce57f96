/*
 * A bindable summary row that pairs a name and tax code with a date, a day count, an optional
 * amount and a cost centre. Each setter stores the value and then raises OnPropertyChanged with
 * the property's name.
 */
using Libreria;
using Libreria.Utilities;
using System;

namespace RapportiLavoro.Model
{
    public class DatiRiepilogoExtra : ZENRELORModel
    {
        string ragionprinevane;
        public string RagionprineVane
        {
            get { return this.ragionprinevane; }
            set { this.ragionprinevane = value; this.OnPropertyChanged("RagionprineVane"); }
        }

        DateTime data;
        /// <summary>
        /// A non-nullable DateTime, so a row whose date was never set reads as DateTime.MinValue
        /// rather than null.
        /// </summary>
        public DateTime Data
        {
            get { return this.data; }
            set { this.data = value; this.OnPropertyChanged("Data"); }
        }

        int giornate;
        public int Giornate
        {
            get { return this.giornate; }
            set { this.giornate = value; this.OnPropertyChanged("Giornate"); }
        }

        decimal? importo;
        /// <summary>
        /// Nullable, so a missing amount stays null and is kept apart from an amount of zero.
        /// </summary>
        public decimal? Importo
        {
            get { return this.importo; }
            set { this.importo = value; this.OnPropertyChanged("Importo"); }
        }


        string codicefiscale;
        public string CodiceFiscale
        {
            get { return this.codicefiscale; }
            set { this.codicefiscale = value; this.OnPropertyChanged("CodiceFiscale"); }
        }

        string centrocosto;
        public string CentroCosto
        {
            get { return this.centrocosto; }
            set { this.centrocosto = value; this.OnPropertyChanged("CentroCosto"); }
        }


    }
}
