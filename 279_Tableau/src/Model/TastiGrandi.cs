/*
 * Holds the data behind the large room buttons and the argument types for room, message and
 * booking events. TastiGrandi raises a notification for every property through ZENRELORModel,
 * including its guest-name list and a Visibility for the message marker. DettaglioTipologia and
 * DettaglioCamera are plain summary rows. The EventArgs classes carry identifiers between sender
 * and handler, and for messages they carry the Messaggihotel object itself.
 */
using System;
using System.Collections.ObjectModel;

namespace Tableau.Model
{
    public class TastiGrandi : Libreria.ZENRELORModel
    {
        private string camera;
        public string Camera
        {
            get { return camera; }
            set { camera = value; OnPropertyChanged("Camera"); }
        }
        private string tipologia;
        public string Tipologia
        {
            get { return tipologia; }
            set { tipologia = value; OnPropertyChanged("Tipologia"); }
        }
        private ObservableCollection<string> ospiti;
        public ObservableCollection<string> Ospiti
        {
            get { return ospiti; }
            set { ospiti = value; OnPropertyChanged("Ospiti"); }
        }
        private DateTime dataarrivo;
        public DateTime DataArrivo
        {
            get { return dataarrivo; }
            set { dataarrivo = value; OnPropertyChanged("DataArrivo"); }
        }
        private DateTime datapartenza;
        public DateTime DataPartenza
        {
            get { return datapartenza; }
            set { datapartenza = value; OnPropertyChanged("DataPartenza"); }
        }
        private string agenzia;
        public string Agenzia
        {
            get { return agenzia; }
            set { agenzia = value; OnPropertyChanged("Agenzia"); }
        }
        /// <summary>
        /// swmessaggi has no initializer, so it starts at the enum default, Visible, until a value
        /// is assigned.
        /// </summary>
        private System.Windows.Visibility swmessaggi;
        public System.Windows.Visibility swMessaggi
        {
            get { return swmessaggi; }
            set { swmessaggi = value; OnPropertyChanged("swMessaggi"); }
        }
    }
    public class DettaglioTipologia
    {
        public string Tipologia { get; set; }
        public int Occupate { get; set; }
    }
    public class DettaglioCamera
    {
        public string Camera { get; set; }
        public string Descrizione { get; set; }
    }
    /// <summary>
    /// Carries both the resource id and the room number, so a handler can use either one without a
    /// lookup.
    /// </summary>
    public class CameraEventArgs : EventArgs
    {
        public int idRisorsa { get; set; }
        public string NumeroCamera { get; set; }
        public bool DaRifare { get; set; }
        public int ProgressivoPrenotazione { get; set; }

    }
    public class MessaggiEventArgs : EventArgs
    {
        public int IdPrenotazione { get; set; }
        /// <summary>
        /// Passes the message object itself, so a handler that edits it changes the same instance
        /// the sender holds.
        /// </summary>
        public Messaggihotel Messaggio { get; set; }
        public string NumeroCamera { get; set; }
        public int IdRisorsa { get; set; }
    }
    public class PrenotazioneEventArgs : EventArgs
    {
        public int IdPrenotazione { get; set; }

        public int IdRisorsa { get; set; }

        /// <summary>
        /// IdStruttura is nullable to match Prenotazione.IdStruttura, so a booking without a
        /// facility can be passed on as null.
        /// </summary>
        public int? IdStruttura { get; set; }
        public DateTime DataFine { get; set; }
    }
}
