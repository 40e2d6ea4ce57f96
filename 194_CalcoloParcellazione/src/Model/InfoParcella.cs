/*
 * Holds one row of a fee-note list for display and selection: client name, calculation date,
 * reference month, total, net amount, and invoice number and date. The Selezionata flag is
 * available for a view to bind to. Every setter raises change notification through the inherited
 * OnPropertyChanged. VisualizzazioneMese derives a month/year label from MeseRiferimento on each
 * read.
 */
using Libreria;
using System;

namespace CalcoloParcellazione.Model
{
    public class InfoParcella : ZENRELORModel
    {
        private int id;
        private bool selezionata;
        private string cliente;
        private System.DateTime datacalcolo;
        /// <summary>
        /// Stored as one int combining year and month, which VisualizzazioneMese splits apart.
        /// </summary>
        private int meseriferimento;
        private System.Nullable<decimal> totale;
        private System.Nullable<int> numerofattura;
        private System.Nullable<System.DateTime> datafattura;
        private Nullable<decimal> netto;

        public int Id
        {
            get { return this.id; }
            set
            {
                this.id = value;
                this.OnPropertyChanged("Id");
            }
        }

        public bool Selezionata
        {
            get { return this.selezionata; }
            set
            {
                this.selezionata = value;
                this.OnPropertyChanged("Selezionata");
            }
        }

        public string Cliente
        {
            get { return this.cliente; }
            set
            {
                this.cliente = value;
                this.OnPropertyChanged("Cliente");
            }
        }

        public System.DateTime DataCalcolo
        {
            get { return this.datacalcolo; }
            set
            {
                this.datacalcolo = value;
                this.OnPropertyChanged("DataCalcolo");
            }
        }

        public int MeseRiferimento
        {
            get { return this.meseriferimento; }
            set
            {
                this.meseriferimento = value;
                this.OnPropertyChanged("MeseRiferimento");
            }
        }

        public Nullable<decimal> Totale
        {
            get { return this.totale; }
            set
            {
                this.totale = value;
                this.OnPropertyChanged("Totale");
            }
        }

        public Nullable<int> NumeroFattura
        {
            get { return this.numerofattura; }
            set
            {
                this.numerofattura = value;
                this.OnPropertyChanged("NumeroFattura");
            }
        }

        public Nullable<System.DateTime> DataFattura
        {
            get { return this.datafattura; }
            set
            {
                this.datafattura = value;
                this.OnPropertyChanged("DataFattura");
            }
        }

        /// <summary>
        /// This property reads MeseRiferimento as year × 100 + month. For example, 1207 gives mese
        /// 7 and anno 12, shown as "07/0012", and 0 shows "00/0000". The label is built on each
        /// read and has no backing field.
        /// </summary>
        public string VisualizzazioneMese
        {
            get
            {
                int mese = MeseRiferimento % 100;
                int anno = MeseRiferimento / 100;
                // The format "00" pads the month to two digits and "0000" pads the year to four.
                return mese.ToString("00") + "/" + anno.ToString("0000");
            }
        }

        public Nullable<decimal> Netto
        {
            get { return netto; }
            set
            {
                netto = value;
                this.OnPropertyChanged("Netto");
            }
        }
    }
}
