/*
 * Stores the data of one related person, reached through AnagraficaFamiliare, with a type code, a
 * decimal CaricoFiscale, a date range and a month count, as an internal bindable model. Its
 * properties store then notify, while swCaricoMese is a bare public array outside that mechanism.
 */
using System;
using Libreria;
using GestioneAnagrafica.Model;


namespace LibreriaPaghe
{
    //Dati di applicazione delle detrazioni e degli assegni del Nucleo Familiare dal 2007
    internal class Familiare : ZENRELORModel
    {
        /// <summary>
        /// Holds a reference to the Anagrafica object, so a notification fires only when the
        /// reference is replaced, not when the referenced object changes.
        /// </summary>
        private Anagrafica anagraficafamiliare;
        private string tipo;
        private decimal? caricofiscale;
        private bool? swesclusioneanf;
        private DateTime? datainiziocaricofiscale;
        /// <summary>
        /// No check ties this date to DataInizioCaricoFiscale, so an end before the start is stored
        /// as given.
        /// </summary>
        private DateTime? datafinecaricofiscale;
        private bool? swstudenteapprendista;
        /// <summary>
        /// Not computed from swCaricoMese; callers must keep the two in step.
        /// </summary>
        private int mesicarico;

        public Anagrafica AnagraficaFamiliare
        {
            get { return anagraficafamiliare; }
            set { anagraficafamiliare = value; OnPropertyChanged("AnagraficaFamiliare"); }
        }

        public string Tipo
        {
            get { return tipo; }
            set { tipo = value; OnPropertyChanged("Tipo"); }
        }

        public decimal? CaricoFiscale
        {
            get { return caricofiscale; }
            set { caricofiscale = value; OnPropertyChanged("CaricoFiscale"); }
        }

        public bool? swEsclusioneAnf
        {
            get { return swesclusioneanf; }
            set { swesclusioneanf = value; OnPropertyChanged("swEsclusioneAnf"); }
        }

        public DateTime? DataInizioCaricoFiscale
        {
            get { return datainiziocaricofiscale; }
            set { datainiziocaricofiscale = value; OnPropertyChanged("DataInizioCaricoFiscale"); }
        }

        public DateTime? DataFineCaricoFiscale
        {
            get { return datafinecaricofiscale; }
            set { datafinecaricofiscale = value; OnPropertyChanged("DataFineCaricoFiscale"); }
        }

        public bool? swStudenteApprendista
        {
            get { return swstudenteapprendista; }
            set { swstudenteapprendista = value; OnPropertyChanged("swStudenteApprendista"); }
        }

        public int MesiCarico
        {
            get { return mesicarico; }
            set { mesicarico = value; OnPropertyChanged("MesiCarico"); }
        }

        /// <summary>
        /// Thirteen entries, indices 0 through 12, all false at construction; writing an element
        /// raises no OnPropertyChanged.
        /// </summary>
        public bool[] swCaricoMese = new bool[13];
    }

}
