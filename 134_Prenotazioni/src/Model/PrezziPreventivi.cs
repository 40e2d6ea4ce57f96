/*
 * Describes one priced line: its type, its price list and typology ids, an optional service and
 * resource, the counts Adulti, Infanti, Bambini and Ragazzi, a quantity, two dates, a value, a
 * supplement, a discount and a total. Most properties raise OnPropertyChanged when set, but
 * IdServizio, the four counts, Selezione and CodiceTipologia are auto-properties that raise
 * nothing. Giorni is recomputed from the two dates on every read.
 */
using System;
using System.Data.Common;
using System.ComponentModel.DataAnnotations;
using GestioneAnagrafica.Model;
using Libreria;


namespace Prenotazioni.Model
{
    public class PrezziPreventivi : ZENRELORModel
    {
        private string tipo;
        private int idlistino;
        private int idtipologia;
        /// <summary>
        /// valore, supplemento, sconto and totale are nullable decimals, so null stays distinct
        /// from zero; no code here combines them into Totale.
        /// </summary>
        private decimal? valore;

        public string Tipo
        {
            get { return tipo; }
            set { tipo = value; OnPropertyChanged("Tipo"); }
        }
        public int IdListino
        {
            get { return idlistino; }
            set { idlistino = value; OnPropertyChanged("IdListino"); }
        }
        public int IdTipologia
        {
            get { return idtipologia; }
            set { idtipologia = value; OnPropertyChanged("IdTipologia"); }
        }

        public int? IdServizio { get; set; }
        public int? Adulti { get; set; }
        public int? Infanti { get; set; }
        public int? Bambini { get; set; }
        public int? Ragazzi { get; set; }

        private int quantita;
        private DateTime datainizio;
        private DateTime datafine;
        private int? idrisorsa;
        private decimal? supplemento;
        private decimal? sconto;
        public decimal? Valore
        {
            get { return valore; }
            set { valore = value; OnPropertyChanged("Valore"); }
        }
        public int Quantita
        {
            get { return quantita; }
            set { quantita = value; OnPropertyChanged("Quantita"); }
        }
        public DateTime DataInizio
        {
            get { return datainizio; }
            set { datainizio = value; OnPropertyChanged("DataInizio"); }
        }
        public DateTime DataFine
        {
            get { return datafine; }
            set { datafine = value; OnPropertyChanged("DataFine"); }
        }
        public int? IdRisorsa
        {
            get { return idrisorsa; }
            set { idrisorsa = value; OnPropertyChanged("IdRisorsa"); }
        }
        public decimal? Supplemento
        {
            get { return supplemento; }
            set { supplemento = value; OnPropertyChanged("Supplemento"); }
        }
        public decimal? Sconto
        {
            get { return sconto; }
            set { sconto = value; OnPropertyChanged("Sconto"); }
        }
        /// <summary>
        /// Selezione starts false on every new line.
        /// </summary>
        public bool Selezione { get; set; } = false;


        public string? CodiceTipologia { get; set; }

        private string? codiceservizio;
        public string? CodiceServizio
        {
            get { return codiceservizio; }
            set { codiceservizio = value; OnPropertyChanged("CodiceServizio"); }
        }

        private string? codicerisorsa;
        public string? CodiceRisorsa
        {
            get { return codicerisorsa; }
            set { codicerisorsa = value; OnPropertyChanged("CodiceRisorsa"); }
        }

        /// <summary>
        /// Counts days inclusively. It starts at 1 and, unless IsNullOrZero reports DataFine, takes
        /// the whole-day part of DataFine minus DataInizio and adds 1. For example, the 10th to the
        /// 12th gives 2 + 1 = 3, equal dates give 1, and a DataFine two days before DataInizio
        /// gives -2 + 1 = -1. Time of day counts too, because Days drops any partial day.
        /// </summary>
        public int Giorni
        {
            get
            {
                int giorni = 1;
                if (!DataFine.IsNullOrZero())
                    giorni = DataFine.Subtract(DataInizio).Days + 1;
                return giorni;
            }
        }

        private decimal? totale;
        public decimal? Totale
        {
            get { return totale; }
            set { totale = value; OnPropertyChanged("Totale"); }
        }

        /// <summary>
        /// swScontoSoloCamera is a flag kept beside Sconto; this class only stores it and does not
        /// apply it to any amount.
        /// </summary>
        private bool swscontosolocamera;
        public bool swScontoSoloCamera
        {
            get { return swscontosolocamera; }
            set { swscontosolocamera = value; OnPropertyChanged("swScontoSoloCamera"); }
        }

    }
}
