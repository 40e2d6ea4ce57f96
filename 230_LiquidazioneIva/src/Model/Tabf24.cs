/*
 * Bindable record keyed by Codice, holding text fields, an int type, several optional flags, two
 * further code strings and an optional date. Every setter stores its value and then raises a
 * change notification under the property's own name, with no validation or equality check.
 */
using System;
using Libreria;

namespace LiquidazioneIva.Model
{
    public class Tabf24 : ZENRELORModel
    {
        private string codice;
        /// <summary>
        /// Tipo is a plain int, so an unset row reads 0; no allowed set of values is enforced here.
        /// </summary>
        private int tipo;
        private string descrizione;
        /// <summary>
        /// The three Formato strings are kept as raw text; nothing in this class parses them or
        /// applies them to any input.
        /// </summary>
        private string formatomatricola;
        private string formatoinizio;
        private string formatofine;
        /// <summary>
        /// The sw flags are bool?, so each has three states, and readers must handle null
        /// separately from false.
        /// </summary>
        private bool? swmeseriferimento;
        private bool? swrateizzabile;
        private bool? swcompensabile;
        private bool? swcompensazioneinterna;
        private bool? swcodiceufficio;
        private bool? swcodiceatto;
        /// <summary>
        /// CodiceSanzione and CodiceInteressi are plain strings, with no check that they match the
        /// Codice of another row.
        /// </summary>
        private string codicesanzione;
        private string codiceinteressi;
        /// <summary>
        /// Null when no date is set; any DateTime value is accepted.
        /// </summary>
        private DateTime? datasospensione;

        public string Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }
        public int Tipo
        {
            get { return tipo; }
            set { tipo = value; OnPropertyChanged("Tipo"); }
        }
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }
        public string FormatoMatricola
        {
            get { return formatomatricola; }
            set { formatomatricola = value; OnPropertyChanged("FormatoMatricola"); }
        }
        public string FormatoInizio
        {
            get { return formatoinizio; }
            set { formatoinizio = value; OnPropertyChanged("FormatoInizio"); }
        }
        public string FormatoFine
        {
            get { return formatofine; }
            set { formatofine = value; OnPropertyChanged("FormatoFine"); }
        }
        public bool? swMeseRiferimento
        {
            get { return swmeseriferimento; }
            set { swmeseriferimento = value; OnPropertyChanged("swMeseRiferimento"); }
        }
        public bool? swRateizzabile
        {
            get { return swrateizzabile; }
            set { swrateizzabile = value; OnPropertyChanged("swRateizzabile"); }
        }
        public bool? swCompensabile
        {
            get { return swcompensabile; }
            set { swcompensabile = value; OnPropertyChanged("swCompensabile"); }
        }
        public bool? swCompensazioneInterna
        {
            get { return swcompensazioneinterna; }
            set { swcompensazioneinterna = value; OnPropertyChanged("swCompensazioneInterna"); }
        }
        public bool? swCodiceUfficio
        {
            get { return swcodiceufficio; }
            set { swcodiceufficio = value; OnPropertyChanged("swCodiceUfficio"); }
        }
        public bool? swCodiceAtto
        {
            get { return swcodiceatto; }
            set { swcodiceatto = value; OnPropertyChanged("swCodiceAtto"); }
        }
        public string CodiceSanzione
        {
            get { return codicesanzione; }
            set { codicesanzione = value; OnPropertyChanged("CodiceSanzione"); }
        }
        public string CodiceInteressi
        {
            get { return codiceinteressi; }
            set { codiceinteressi = value; OnPropertyChanged("CodiceInteressi"); }
        }
        public DateTime? DataSospensione
        {
            get { return datasospensione; }
            set { datasospensione = value; OnPropertyChanged("DataSospensione"); }
        }
    }
}
