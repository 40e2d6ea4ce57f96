/*
 * Describes one guest staying at the property: a component id and booking id, a sequence number, a
 * room, a guest name, arrival and departure dates, a customer text field and a message-consent
 * flag. It is a bindable record in which each setter passes the property name as a literal string
 * to OnPropertyChanged. It has no validation.
 */
using System;

namespace Prenotazioni.Model
{
    public class Presenti : Libreria.ZENRELORModel
    {
        private int idcomponente;
        public int IdComponente
        {
            get { return idcomponente; }
            set {
                idcomponente = value;
                OnPropertyChanged("IdComponente");
            }
        }
        private int idprenotazione;
        public int IdPrenotazione
        {
            get { return idprenotazione; }
            set {
                idprenotazione = value;
                OnPropertyChanged("IdPrenotazione");
            }
        }
        private int progressivo;
        public int Progressivo
        {
            get { return progressivo; }
            set {
                progressivo = value;
                OnPropertyChanged("Progressivo");
            }
        }
        private string camera;
        public string Camera
        {
            get { return camera; }
            set {
                camera = value;
                OnPropertyChanged("Camera");
            }
        }
        private string nomeospite;
        public string NomeOspite
        {
            get { return nomeospite; }
            set {
                nomeospite = value;
                OnPropertyChanged("NomeOspite");
            }
        }
        /// <summary>
        /// DateTime is not nullable, so an unset date reads as DateTime.MinValue rather than null.
        /// </summary>
        private DateTime dataarrivo;
        public DateTime DataArrivo
        {
            get { return dataarrivo; }
            set {
                dataarrivo = value;
                OnPropertyChanged("DataArrivo");
            }
        }
        private DateTime datapartenza;
        public DateTime DataPartenza
        {
            get { return datapartenza; }
            // Nothing checks that DataPartenza is later than DataArrivo.
            set {
                datapartenza = value;
                OnPropertyChanged("DataPartenza");
            }
        }
        private string ragionprinevaneclifor;
        /// <summary>
        /// The notified string matches this property name exactly, so a rename must change both.
        /// </summary>
        public string RagionprineVaneClifor
        {
            get { return ragionprinevaneclifor; }
            set {
                ragionprinevaneclifor = value;
                OnPropertyChanged("RagionprineVaneClifor");
            }
        }
        private bool swconsensomessaggi;
        /// <summary>
        /// A plain bool, so a guest with no recorded consent reads as false.
        /// </summary>
        public bool swConsensoMessaggi
        {
            get { return swconsensomessaggi; }
            set {
                swconsensomessaggi = value;
                OnPropertyChanged("swConsensoMessaggi");
            }
        }
    }
}
