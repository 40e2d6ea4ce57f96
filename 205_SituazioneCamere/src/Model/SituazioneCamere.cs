/*
 * Holds one row of the room-status printout: a room's identity, its current guest and stay, a
 * parallel set of fields with a Prenotazione suffix, customer and arrangement details, and the
 * grid position used by the box layouts. Every setter stores the value and then calls the
 * inherited OnPropertyChanged with the property's own name as a string literal. There is no
 * equality check, so assigning the same value still raises a notification. Renaming a property
 * therefore also means updating its literal.
 */
using System;
using Libreria;
namespace SituazioneCamere.Model
{
    /// <summary>
    /// Instances come from SituazioneCamereProvider.GetDatiStampa and are bound by
    /// SituazioneCamereVVM as Dati, the data source of the report.
    /// </summary>
    public class SituazioneCamere : ZENRELORModel
    {
        /// <summary>
        /// A plain int, so it reads 0 rather than null when the provider never sets it.
        /// </summary>
        private int idcamera;
        public int IdCamera { get { return idcamera; } set { idcamera = value; OnPropertyChanged("IdCamera"); } }

        private string camera;
        public string Camera { get { return camera; } set { camera = value; OnPropertyChanged("Camera"); } }

        private string ospite;
        public string Ospite { get { return ospite; } set { ospite = value; OnPropertyChanged("Ospite"); } }

        private int progressivo;
        public int Progressivo { get { return progressivo; } set { progressivo = value; OnPropertyChanged("Progressivo"); } }

        /// <summary>
        /// Unlike the int fields, the Nullable members here can hold null, so code reading them
        /// must check HasValue before using Value.
        /// </summary>
        private Nullable<int> codiceclifor;
        public Nullable<int> CodiceClifor { get { return codiceclifor; } set { codiceclifor = value; OnPropertyChanged("CodiceClifor"); } }

        private Nullable<System.DateTime> dataarrivo;
        public Nullable<System.DateTime> DataArrivo { get { return dataarrivo; } set { dataarrivo = value; OnPropertyChanged("DataArrivo"); } }

        private Nullable<System.DateTime> datapartenza;
        public Nullable<System.DateTime> DataPartenza { get { return datapartenza; } set { datapartenza = value; OnPropertyChanged("DataPartenza"); } }

        /// <summary>
        /// Prenotato is a free string and does not have to match the Prenotazione fields; nothing
        /// in this class ties the two together.
        /// </summary>
        private string prenotato;
        public string Prenotato { get { return prenotato; } set { prenotato = value; OnPropertyChanged("Prenotato"); } }

        /// <summary>
        /// This group mirrors Progressivo, CodiceClifor, DataArrivo and DataPartenza under separate
        /// backing fields, so setting one group never changes the other.
        /// </summary>
        private int progressivoprenotazione;
        public int ProgressivoPrenotazione { get { return progressivoprenotazione; } set { progressivoprenotazione = value; OnPropertyChanged("ProgressivoPrenotazione"); } }

        private Nullable<int> codicecliforprenotazione;
        public Nullable<int> CodiceCliforPrenotazione { get { return codicecliforprenotazione; } set { codicecliforprenotazione = value; OnPropertyChanged("CodiceCliforPrenotazione"); } }

        private Nullable<System.DateTime> dataarrivoprenotazione;
        public Nullable<System.DateTime> DataArrivoPrenotazione { get { return dataarrivoprenotazione; } set { dataarrivoprenotazione = value; OnPropertyChanged("DataArrivoPrenotazione"); } }

        private Nullable<System.DateTime> datapartenzaprenotazione;
        public Nullable<System.DateTime> DataPartenzaPrenotazione { get { return datapartenzaprenotazione; } set { datapartenzaprenotazione = value; OnPropertyChanged("DataPartenzaPrenotazione"); } }

        /// <summary>
        /// Colonna and Riga are not expected from the provider: SituazioneCamereVVM.StampaDati
        /// overwrites them in list order just before a box report is built. In the four-column
        /// layout, the fifth row gets Colonna 1 and Riga 2.
        /// </summary>
        private int colonna;
        public int Colonna { get { return colonna; } set { colonna = value; OnPropertyChanged("Colonna"); } }

        private int riga;
        public int Riga { get { return riga; } set { riga = value; OnPropertyChanged("Riga"); } }

        private string tipologia;
        public string Tipologia { get { return tipologia; } set { tipologia = value; OnPropertyChanged("Tipologia"); } }

        /// <summary>
        /// An int rather than a count computed from Ospite, so it keeps whatever value the provider
        /// assigns.
        /// </summary>
        private int numeroospiti;
        public int NumeroOspiti { get { return numeroospiti; } set { numeroospiti = value; OnPropertyChanged("NumeroOspiti"); } }

        /// <summary>
        /// A Nullable short, so a missing order value is null rather than 0. Sorting on it must
        /// decide where null values go.
        /// </summary>
        private Nullable<short> ordine;
        public Nullable<short> Ordine { get { return ordine; } set { ordine = value; OnPropertyChanged("Ordine"); } }

        private string descrizioneclifor;
        public string DescrizioneClifor { get { return descrizioneclifor; } set { descrizioneclifor = value; OnPropertyChanged("DescrizioneClifor"); } }

        private string arrangiamento;
        public string Arrangiamento { get { return arrangiamento; } set { arrangiamento = value; OnPropertyChanged("Arrangiamento"); } }

        /// <summary>
        /// Like the other date fields, this is null when no value is supplied, not
        /// DateTime.MinValue.
        /// </summary>
        private Nullable<System.DateTime> dataprossimoarrivo;
        public Nullable<System.DateTime> DataProssimoArrivo { get { return dataprossimoarrivo; } set { dataprossimoarrivo = value; OnPropertyChanged("DataProssimoArrivo"); } }
        /// <summary>
        /// StampaDati passes swPreparazioneCamera to the provider, which decides what fills this
        /// string.
        /// </summary>
        private string preparazionecamera;
        public string PreparazioneCamera { get { return preparazionecamera; } set { preparazionecamera = value; OnPropertyChanged("PreparazioneCamera"); } }
    }
}
