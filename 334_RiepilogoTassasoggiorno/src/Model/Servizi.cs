/*
 * Holds one service row together with the list of its per-department entries, for binding. Each
 * setter stores its value and then passes the property name as a literal to the inherited
 * OnPropertyChanged, without comparing with the old value. The flags are nullable bools, so each
 * has three states: true, false and null. Reparti starts as null because the field has no
 * initializer, so a collection must be assigned before items are added to it.
 */
using Libreria;
using System.Collections.ObjectModel;

namespace RiepilogoTassasoggiorno.Model
{
    /// <summary>
    /// Service record. Per-department prices are held in Reparti as Servizireparti rows, each with
    /// bridator own IdServizio.
    /// </summary>
    public class Servizi : ZENRELORModel
    {
        private int id;
        private string codice;
        private string descrizione;
        private string codiceiva;
        private bool? htlswaddebitopersona;
        /// <summary>
        /// htlPeriodicita is a nullable byte, 0 to 255 or null, stored without any further range
        /// check.
        /// </summary>
        private byte? htlperiodicita;
        /// <summary>
        /// Null is distinct from false here: a filter testing swObsoleto == true treats null as not
        /// obsolete, while one testing != false treats it as obsolete.
        /// </summary>
        private bool? swobsoleto;
        /// <summary>
        /// htlTipoServizio is free text; the setter accepts any string, including null.
        /// </summary>
        private string htltiposervizio;
        private bool? htlswincidenzasalabreakfast;
        private bool? htlswincidenzasalalunch;
        private bool? htlswincidenzasaladinner;
        /// <summary>
        /// The Reparti setter notifies only when the whole collection is replaced; adding or
        /// removing items is reported by the collection's own CollectionChanged event instead.
        /// </summary>
        private ObservableCollection<Servizireparti> reparti;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public string Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        public string CodiceIva
        {
            get { return codiceiva; }
            set
            {
                codiceiva = value;
                OnPropertyChanged("CodiceIva");
            }
        }

        public bool? htlswAddebitoPersona
        {
            get { return htlswaddebitopersona; }
            set
            {
                htlswaddebitopersona = value;
                OnPropertyChanged("htlswAddebitoPersona");
            }
        }

        public byte? htlPeriodicita
        {
            get { return htlperiodicita; }
            set
            {
                htlperiodicita = value;
                OnPropertyChanged("htlPeriodicita");
            }
        }

        public bool? swObsoleto
        {
            get { return swobsoleto; }
            set
            {
                swobsoleto = value;
                OnPropertyChanged("swObsoleto");
            }
        }

        public string htlTipoServizio
        {
            get { return htltiposervizio; }
            set
            {
                htltiposervizio = value;
                OnPropertyChanged("htlTipoServizio");
            }
        }

        public bool? htlswIncidenzaSalaBreakfast
        {
            get { return htlswincidenzasalabreakfast; }
            set
            {
                htlswincidenzasalabreakfast = value;
                OnPropertyChanged("htlswIncidenzaSalaBreakfast");
            }
        }

        public bool? htlswIncidenzaSalaLunch
        {
            get { return htlswincidenzasalalunch; }
            set
            {
                htlswincidenzasalalunch = value;
                OnPropertyChanged("htlswIncidenzaSalaLunch");
            }
        }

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
        /// Nothing checks that each item's IdServizio equals this Id; whoever fills the list has to
        /// keep them in step.
        /// </summary>
        public ObservableCollection<Servizireparti> Reparti
        {
            get { return reparti; }
            set
            {
                reparti = value;
                OnPropertyChanged("Reparti");
            }
        }
    }
}
