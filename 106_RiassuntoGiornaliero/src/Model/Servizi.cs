/*
 * Servizi is a service record whose setters each store the value and call OnPropertyChanged with
 * the property name. It holds its dated quota rows as an ObservableCollection of Serviziquote. The
 * nullable flags and the htlPeriodicita byte keep null apart from false or zero, so a caller can
 * tell an unset value from a set one.
 */
using System;
using System.Collections.ObjectModel;
using Libreria;

namespace RiassuntoGiornaliero.Model
{
    public class Servizi: ZENRELORModel
    {
        private int id;
        private string codice;
        private string descrizione;
        private string codiceiva;
        private Nullable<bool> htlswaddebitopersona;
        private Nullable<byte> htlperiodicita;
        private Nullable<System.DateTime> datafineutilizzo;
        private string htltiposervizio;
        private Nullable<bool> htlswincidenzasalabreakfast;
        private Nullable<bool> htlswincidenzasalalunch;
        private Nullable<bool> htlswincidenzasaladinner;
        /// <summary>
        /// Not created here; ListaQuote stays null until a caller assigns a collection.
        /// </summary>
        private ObservableCollection<Serviziquote> listaquote;
        public int Id { get { return this.id; } set { this.id = value; OnPropertyChanged("Id"); } }
        public string Codice { get { return this.codice; } set { this.codice = value; OnPropertyChanged("Codice"); } }
        public string Descrizione { get { return this.descrizione; } set { this.descrizione = value; OnPropertyChanged("Descrizione"); } }
        public string CodiceIva { get { return this.codiceiva; } set { this.codiceiva = value; OnPropertyChanged("CodiceIva"); } }
        public Nullable<bool> htlswAddebitoPersona { get { return this.htlswaddebitopersona; } set { this.htlswaddebitopersona = value; OnPropertyChanged("htlswAddebitoPersona"); } }
        public Nullable<byte> htlPeriodicita { get { return this.htlperiodicita; } set { this.htlperiodicita = value; OnPropertyChanged("htlPeriodicita"); } }
        /// <summary>
        /// Nullable, so a service with no end date keeps null here rather than a placeholder date.
        /// </summary>
        public Nullable<System.DateTime> DataFineUtilizzo { get { return this.datafineutilizzo; } set { this.datafineutilizzo = value; OnPropertyChanged("DataFineUtilizzo"); } }
        public string htlTipoServizio { get { return this.htltiposervizio; } set { this.htltiposervizio = value; OnPropertyChanged("htlTipoServizio"); } }
        public Nullable<bool> htlswIncidenzaSalaBreakfast { get { return this.htlswincidenzasalabreakfast; } set { this.htlswincidenzasalabreakfast = value; OnPropertyChanged("htlswIncidenzaSalaBreakfast"); } }
        public Nullable<bool> htlswIncidenzaSalaLunch { get { return this.htlswincidenzasalalunch; } set { this.htlswincidenzasalalunch = value; OnPropertyChanged("htlswIncidenzaSalaLunch"); } }
        public Nullable<bool> htlswIncidenzaSalaDinner { get { return this.htlswincidenzasaladinner; } set { this.htlswincidenzasaladinner = value; OnPropertyChanged("htlswIncidenzaSalaDinner"); } }

        /// <summary>
        /// Notifies only when the collection object is replaced; adding or removing items in the
        /// existing collection raises no change from this class.
        /// </summary>
        public ObservableCollection<Serviziquote> ListaQuote { get { return this.listaquote; } set { this.listaquote = value; OnPropertyChanged("ListaQuote"); } }
    }
}
