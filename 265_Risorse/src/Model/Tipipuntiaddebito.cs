/*
 * Holds a type record with a description, one-character Tipo and TipoImpegno codes, three icon
 * strings, optional dimensions, a short code prefix and three service codes. Through
 * IDataErrorInfo its indexer requires Descrizione and Tipo, re-checking both on every call so
 * IsValid covers the whole object while the returned message covers only the requested column.
 * PuntiAddebitoMultipli holds an instance of it directly.
 */
using Libreria;
using System;
using System.ComponentModel;
namespace Risorse.Model
{
    public class Tipipuntiaddebito : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private string descrizione;
        private string tipo;
        private string tipoimpegno;
        private string iconaoccupato;
        private string iconalibero;
        private string iconaparzialmenteoccupato;
        private Nullable<Int16> dimensioneorizzontale;
        private Nullable<Int16> dimensioneverticale;
        private string prefissocodice;
        private string codiceservizio;
        private string codiceserviziomensile;
        private string codiceserviziostagionale;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        [LunghezzaMax(30)]
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        /// <summary>
        /// Tipo is required by the indexer and tagged LunghezzaMax(1); the setter enforces neither,
        /// so an empty or longer string is stored as given until validation is asked for.
        /// </summary>
        [LunghezzaMax(1)]
        public string Tipo
        {
            get { return tipo; }
            set { tipo = value; OnPropertyChanged("Tipo"); }
        }

        [LunghezzaMax(1)]
        public string TipoImpegno
        {
            get { return tipoimpegno; }
            set { tipoimpegno = value; OnPropertyChanged("TipoImpegno"); }
        }

        /// <summary>
        /// The three icon strings share LunghezzaMax(999) and are all optional; none is checked by
        /// the indexer.
        /// </summary>
        [LunghezzaMax(999)]
        public string IconaOccupato
        {
            get { return iconaoccupato; }
            set { iconaoccupato = value; OnPropertyChanged("IconaOccupato"); }
        }

        [LunghezzaMax(999)]
        public string IconaLibero
        {
            get { return iconalibero; }
            set { iconalibero = value; OnPropertyChanged("IconaLibero"); }
        }

        [LunghezzaMax(999)]
        public string IconaParzialmenteOccupato
        {
            get { return iconaparzialmenteoccupato; }
            set { iconaparzialmenteoccupato = value; OnPropertyChanged("IconaParzialmenteOccupato"); }
        }
        /// <summary>
        /// Dimensions are nullable Int16 values with no range check here.
        /// </summary>
        public Nullable<Int16> DimensioneOrizzontale
        {
            get { return dimensioneorizzontale; }
            set { dimensioneorizzontale = value; OnPropertyChanged("DimensioneOrizzontale"); }
        }
        public Nullable<Int16> DimensioneVerticale
        {
            get { return dimensioneverticale; }
            set { dimensioneverticale = value; OnPropertyChanged("DimensioneVerticale"); }
        }

        /// <summary>
        /// PrefissoCodice is capped at three characters by attribute only; the setter stores any
        /// length.
        /// </summary>
        [LunghezzaMax(3)]
        public string PrefissoCodice
        {
            get { return prefissocodice; }
            set { prefissocodice = value; OnPropertyChanged("PrefissoCodice"); }
        }
        /// <summary>
        /// The three service codes have no length attribute and are optional; the indexer ignores
        /// them.
        /// </summary>
        public string CodiceServizio
        {
            get { return codiceservizio; }
            set { codiceservizio = value; OnPropertyChanged("CodiceServizio"); }
        }
        public string CodiceServizioMensile
        {
            get { return codiceserviziomensile; }
            set { codiceserviziomensile = value; OnPropertyChanged("CodiceServizioMensile"); }
        }
        public string CodiceServizioStagionale
        {
            get { return codiceserviziostagionale; }
            set { codiceserviziostagionale = value; OnPropertyChanged("CodiceServizioStagionale"); }
        }

        /// <summary>
        /// Always null, so only per-column messages are reported.
        /// </summary>
        public string Error { get { return null; } }

        /// <summary>
        /// Example: with Descrizione "Tavolo" and Tipo null, asking for "Descrizione" returns null
        /// but IsValid ends false because the Tipo check still runs.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string helpok = "Campo obbligatorio";
                string result = null;
                if (string.IsNullOrEmpty(Descrizione)) { IsValid = false; if (columnName == "Descrizione") result = helpok; }
                if (string.IsNullOrEmpty(Tipo)) { IsValid = false; if (columnName == "Tipo") result = helpok; }
                return result;
            }
        }


    }
}
