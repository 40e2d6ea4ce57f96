/*
 * Holds one billable service as a bindable model whose setters store a field and raise a change
 * notice through OnPropertyChanged from ZENRELORModel. Most notices pass the property name as a
 * literal string, and the last three use nameof. Reparti holds Servizireparti rows for the
 * service, each with a department id and an optional price. The class has no validation and no
 * derived values.
 */
using System;
using System.Collections.ObjectModel;
using Libreria;
namespace CassaHotel.Model
{
    /// <summary>
    /// Bindable billable service; bridator prices per department are carried in Reparti.
    /// </summary>
    public class Servizi : ZENRELORModel
    {
        private int id;
        private string codice;
        private string descrizione;
        private string codiceiva;
        /// <summary>
        /// Most switch flags are bool?, so null stays distinct from false, and callers must handle
        /// null separately.
        /// </summary>
        private bool? htlswaddebitopersona;
        private byte? htlperiodicita;
        private bool? swobsoleto;
        private string htltiposervizio;
        private bool? htlswincidenzasalabreakfast;
        private bool? htlswincidenzasalalunch;
        private bool? htlswincidenzasaladinner;
        private bool? swcodiceivaservizialberghieri;
        private DateTime? datafineutilizzo;
        /// <summary>
        /// Starts null until it is assigned. Nothing here creates an empty collection, so readers
        /// must check for null before walking it.
        /// </summary>
        private ObservableCollection<Servizireparti> reparti;

        public int Id
        {
            get => id;
            set
            {
                id = value;
                // Names are passed as literals in this class, including the lowercase htl and sw
                // prefixes. Each must match bridator property exactly or the binding on it stops
                // refreshing.
                OnPropertyChanged("Id");
            }
        }
        public string Codice
        {
            get => codice;
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }
        public string Descrizione
        {
            get => descrizione;
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }
        public string CodiceIva
        {
            get => codiceiva;
            set
            {
                codiceiva = value;
                OnPropertyChanged("CodiceIva");
            }
        }
        public bool? htlswAddebitoPersona
        {
            get => htlswaddebitopersona;
            set
            {
                htlswaddebitopersona = value;
                OnPropertyChanged("htlswAddebitoPersona");
            }
        }
        public byte? htlPeriodicita
        {
            get => htlperiodicita;
            set
            {
                htlperiodicita = value;
                OnPropertyChanged("htlPeriodicita");
            }
        }
        /// <summary>
        /// Nullable like the other switch flags, so a null is neither true nor false as far as this
        /// class goes.
        /// </summary>
        public bool? swObsoleto
        {
            get => swobsoleto;
            set 
            {
                swobsoleto = value;
                OnPropertyChanged("swObsoleto");
            }
        }
        public string htlTipoServizio
        {
            get => htltiposervizio;
            set 
            { 
                htltiposervizio = value; 
                OnPropertyChanged("htlTipoServizio"); 
            }
        }
        public bool? htlswIncidenzaSalaBreakfast 
        { 
            get => htlswincidenzasalabreakfast; 
            set 
            {
                htlswincidenzasalabreakfast = value; 
                OnPropertyChanged("htlswIncidenzaSalaBreakfast"); 
            }
        }
        public bool? htlswIncidenzaSalaLunch 
        { 
            get => htlswincidenzasalalunch; 
            set 
            { 
                htlswincidenzasalalunch = value; 
                OnPropertyChanged("htlswIncidenzaSalaLunch"); 
            } 
        }
        public bool? htlswIncidenzaSalaDinner 
        { 
            get => htlswincidenzasaladinner; 
            set 
            { 
                htlswincidenzasaladinner = value; 
                OnPropertyChanged("htlswIncidenzaSalaDinner"); 
            } 
        }
        public bool? swCodiceIvaServiziAlberghieri
        {
            get => swcodiceivaservizialberghieri;
            set
            {
                swcodiceivaservizialberghieri = value;
                // nameof keeps the notice in step with the property if it is renamed, unlike the
                // literal names used above.
                OnPropertyChanged(nameof(swCodiceIvaServiziAlberghieri));
            }
        }
        public DateTime? DataFineUtilizzo
        {
            get => datafineutilizzo;
            set
            {
                datafineutilizzo = value;
                OnPropertyChanged(nameof(DataFineUtilizzo));
            }
        }
        public ObservableCollection<Servizireparti> Reparti
        { 
            get => reparti;
            set
            {
                reparti = value;
                // Only replacing the whole collection raises this notice. Adding or removing items
                // raises CollectionChanged on the collection itself instead.
                OnPropertyChanged(nameof(Reparti));
            }
        }
    }
}
