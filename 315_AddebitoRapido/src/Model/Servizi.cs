/*
 * Represents one chargeable service as bindable properties whose setters store the value and then
 * raise a change notification named by a string literal, through the inherited OnPropertyChanged.
 * Besides its own fields it carries Reparti, the Servizireparti rows that link the service to a
 * property and a department with a price. The view model reads that list to decide which services
 * a property offers, which departments may be chosen and which price to apply.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;

namespace AddebitoRapido.Model
{
    /// <summary>
    /// Chargeable service. Reparti holds one row per property and department pair with bridator price;
    /// the screen shows a service only when some row belongs to the selected property.
    /// </summary>
    public class Servizi : ZENRELORModel
    {
        private int id;

        public int Id
        {
            get { return id; }
            set 
            { 
                id = value;
                OnPropertyChanged("Id");
            }
        }
        private string codice;

        public string Codice
        {
            get { return codice; }
            set 
            { 
                codice = value;
                OnPropertyChanged("Codice");
            }
        }
        private string descrizione;

        public string Descrizione
        {
            get { return descrizione; }
            set 
            { 
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }
        private string codiceiva;

        public string CodiceIva
        {
            get { return codiceiva; }
            set 
            { 
                codiceiva = value;
                OnPropertyChanged("CodiceIva");
            }
        }
        /// <summary>
        /// Nullable flags have three states, and null is distinct from false, so code testing them
        /// must handle the missing value explicitly, for example with == true.
        /// </summary>
        private bool? htlswaddebitopersona;

        public bool? htlswAddebitoPersona
        {
            get { return htlswaddebitopersona; }
            set 
            { 
                htlswaddebitopersona = value;
                OnPropertyChanged("htlswAddebitoPersona");
            }
        }
        private byte? htlperiodicita;

        public byte? htlPeriodicita
        {
            get { return htlperiodicita; }
            set 
            { 
                htlperiodicita = value;
                OnPropertyChanged("htlPeriodicita");
            }
        }
        private DateTime? datafineutilizzo;

        public DateTime? DataFineUtilizzo
        {
            get { return datafineutilizzo; }
            set 
            { 
                datafineutilizzo = value;
                OnPropertyChanged("DataFineUtilizzo");
            }
        }
        private string htltiposervizio;

        public string htlTipoServizio
        {
            get { return htltiposervizio; }
            set 
            { 
                htltiposervizio = value;
                OnPropertyChanged("htlTipoServizio");
            }
        }
        private bool? htlswincidenzasalabreakfast;

        public bool? htlswIncidenzaSalaBreakfast
        {
            get { return htlswincidenzasalabreakfast; }
            set 
            { 
                htlswincidenzasalabreakfast = value;
                OnPropertyChanged("htlswIncidenzaSalaBreakfast");
            }
        }
        private bool? htlswincidenzasalalunch;

        public bool? htlswIncidenzaSalaLunch
        {
            get { return htlswincidenzasalalunch; }
            set 
            { 
                htlswincidenzasalalunch = value;
                OnPropertyChanged("htlswIncidenzaSalaLunch");
            }
        }
        private bool? htlswincidenzasaladinner;

        public bool? htlswIncidenzaSalaDinner
        {
            get { return htlswincidenzasaladinner; }
            set 
            { 
                htlswincidenzasaladinner = value;
                OnPropertyChanged("htlswIncidenzaSalaDinner");
            }
        }

        /// <summary>
        /// The view model filters these rows by IdStrutturaRicettiva and looks them up with First
        /// by IdReparto and property, so the collection must be set before a service is used; a
        /// lookup for a pair with no row makes First throw. Adding or removing items raises the
        /// collection's own events, while the Reparti notification below fires only when the whole
        /// collection is replaced.
        /// </summary>
        private ObservableCollection<Servizireparti> reparti;

        public ObservableCollection<Servizireparti> Reparti
        {
            get { return reparti; }
            set 
            { 
                reparti = value;
                // The string must match the property name, or bindings on this collection never
                // refresh after a replacement.
                OnPropertyChanged("Reparti");
            }
        }
        private bool? swgruppomerceologicosolofood;

        public bool? swGruppoMerceologicoSoloFood
        {
            get { return swgruppomerceologicosolofood; }
            set 
            { 
                swgruppomerceologicosolofood = value;
                OnPropertyChanged("swGruppoMerceologicoSoloFood");
            }
        }
    }
}
