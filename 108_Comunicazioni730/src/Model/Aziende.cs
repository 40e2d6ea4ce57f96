/*
 * Adds a selection flag to the inherited company record, along with protocol, email and date
 * fields. Each setter stores its value and raises a change notification. Any non-empty protocol or
 * email, or a date that is not null or zero, then switches Selezione on, which raises its own
 * notification.
 */
using Libreria;
using System;

namespace Comunicazioni730.Model
{
    public class Aziende: GestioneAnagrafica.Model.Aziende
    {
        /// <summary>
        /// Selezione only ever turns on from the other setters; clearing a field back to null or
        /// empty leaves it true.
        /// </summary>
        private bool selezione;
        public bool Selezione { get { return this.selezione; } set { this.selezione = value; this.OnPropertyChanged("Selezione"); } }
        private string protocollo770;
        public string Protocollo770 { get { return this.protocollo770; }
            set {
                this.protocollo770 = value; 
                this.OnPropertyChanged("Protocollo770");
                if (!Selezione && !string.IsNullOrEmpty(value)) Selezione = true;
            } 
        }
        private string protocolloprecedente;
        public string ProtocolloPrecedente { get { return this.protocolloprecedente; }
            set {
                this.protocolloprecedente = value; 
                this.OnPropertyChanged("ProtocolloPrecedente"); 
                if (!Selezione && !string.IsNullOrEmpty(value)) Selezione = true;
            } 
        }
        private string email;
        public string Email { get { return this.email; }
            set {
                this.email = value; 
                this.OnPropertyChanged("Email"); 
                if (!Selezione && !string.IsNullOrEmpty(value)) Selezione = true;
            } 
        }

        private DateTime? dataimpegno;
        public DateTime? DataImpegno { get { return this.dataimpegno; }
            set {
                this.dataimpegno = value; 
                this.OnPropertyChanged("DataImpegno");
                // IsNullOrZero comes from Libreria, so what counts as a zero date is decided there
                // rather than here.
                if (!Selezione && !value.IsNullOrZero()) Selezione = true;
            }
        }
    }
}
