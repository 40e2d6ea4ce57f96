/*
 * Holds one service record: codes, description, CodiceIva, flags, periodicity, an end-of-use date,
 * the owning company key and the list of department links. Every setter stores its value and
 * raises change notification through the inherited OnPropertyChanged. The department links are an
 * observable collection of Servizireparti, each carrying a department key and an optional price.
 */
using System;
using Libreria;
using System.Collections.ObjectModel;

namespace Addebiti.Model
{
    public class Servizi:ZENRELORModel
    {
        int id;
        string codice;
        string descrizione;
        string codiceiva;
        /// <summary>
        /// Nullable flags: null is distinct from false, and each reads as three-state.
        /// </summary>
        bool? htlswaddebitopersona;
        byte? htlperiodicita;
        /// <summary>
        /// Null means no end date is set.
        /// </summary>
        DateTime? datafineutilizzo;
        string htltiposervizio;
        bool? htlswincidenzasalabreakfast;
        bool? htlswincidenzasalalunch;
        bool? htlswincidenzasaladinner;
        bool? swcodiceivaservizialberghieri;
        /// <summary>
        /// Int16 key, range -32768 to 32767, narrower than the int Id fields.
        /// </summary>
        Int16 idaziende;
        /// <summary>
        /// Starts null; nothing in this class creates the collection, so a caller must assign one
        /// before adding items.
        /// </summary>
        ObservableCollection<Servizireparti> reparti;
        bool? swgruppomerceologicosolofood;

        public int Id
        {
            get
            {
                return id;
            }

            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public string Codice
        {
            get
            {
                return codice;
            }

            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        public string Descrizione
        {
            get
            {
                return descrizione;
            }

            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        public string CodiceIva
        {
            get
            {
                return codiceiva;
            }

            set
            {
                codiceiva = value;
                OnPropertyChanged("CodiceIva");
            }
        }

        public bool? htlswAddebitoPersona
        {
            get
            {
                return htlswaddebitopersona;
            }

            set
            {
                htlswaddebitopersona = value;
                OnPropertyChanged("htlswAddebitoPersona");
            }
        }

        /// <summary>
        /// Nullable byte: either null or a value from 0 to 255.
        /// </summary>
        public byte? htlPeriodicita
        {
            get
            {
                return htlperiodicita;
            }

            set
            {
                htlperiodicita = value;
                OnPropertyChanged("htlPeriodicita");
            }
        }

        public DateTime? DataFineUtilizzo
        {
            get
            {
                return datafineutilizzo;
            }

            set
            {
                datafineutilizzo = value;
                OnPropertyChanged("DataFineUtilizzo");
            }
        }

        public string htlTipoServizio
        {
            get
            {
                return htltiposervizio;
            }

            set
            {
                htltiposervizio = value;
                OnPropertyChanged("htlTipoServizio");
            }
        }

        public bool? htlswIncidenzaSalaBreakfast
        {
            get
            {
                return htlswincidenzasalabreakfast;
            }

            set
            {
                htlswincidenzasalabreakfast = value;
                OnPropertyChanged("htlswIncidenzaSalaBreakfast");
            }
        }

        public bool? htlswIncidenzaSalaLunch
        {
            get
            {
                return htlswincidenzasalalunch;
            }

            set
            {
                htlswincidenzasalalunch = value;
                OnPropertyChanged("htlswIncidenzaSalaLunch");
            }
        }

        public bool? htlswIncidenzaSalaDinner
        {
            get
            {
                return htlswincidenzasaladinner;
            }

            set
            {
                htlswincidenzasaladinner = value;
                OnPropertyChanged("htlswIncidenzaSalaDinner");
            }
        }

        public bool? swCodiceIvaServiziAlberghieri
        {
            get
            {
                return swcodiceivaservizialberghieri;
            }

            set
            {
                swcodiceivaservizialberghieri = value;
                OnPropertyChanged("swCodiceIvaServiziAlberghieri");
            }
        }

        public Int16 IdAziende
        {
            get
            {
                return idaziende;
            }

            set
            {
                idaziende = value;
                OnPropertyChanged("IdAziende");
            }
        }

        /// <summary>
        /// This setter notifies only when the whole collection is replaced; adding or removing
        /// items raises the collection's own CollectionChanged, not a Reparti property change.
        /// </summary>
        public ObservableCollection<Servizireparti> Reparti
        {
            get
            {
                return reparti;
            }

            set
            {
                reparti = value;
                OnPropertyChanged("Reparti");
            }
        }

        public bool? swGruppoMerceologicoSoloFood
        {
            get
            {
                return swgruppomerceologicosolofood;
            }

            set
            {
                swgruppomerceologicosolofood = value;
                OnPropertyChanged("swGruppoMerceologicoSoloFood");
            }
        }
    }
}
