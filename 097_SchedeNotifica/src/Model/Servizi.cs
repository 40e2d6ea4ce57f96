/*
 * Holds one service record as bindable properties: code, description, VAT code, billing flags,
 * periodicity, linked article and sub-account, type, dining-room flags and the per-department rows
 * in Reparti. Each setter stores the value and calls the base OnPropertyChanged with the property
 * name, without comparing it to the old value. The class does no validation, so every nullable
 * field may remain null.
 */
using Libreria;
using System;

namespace SchedeNotifica.Model
{
    public class  Servizi: ZENRELORModel
    {
        Int32 id;
        /// <summary>
        /// Codice and Descrizione share one declaration, and both start as null.
        /// </summary>
        string codice, descrizione;
        string codiceiva;
        /// <summary>
        /// Each sw-prefixed flag is Boolean?, so it has three states: true, false, and null for not
        /// set. Code that tests a flag must handle null, for example by comparing with == true.
        /// </summary>
        Boolean? swaddebitopersona;
        /// <summary>
        /// Byte?, so Periodicita is either null or 0–255.
        /// </summary>
        Byte? periodicita;
        Boolean? swaddebitoagenzia;
        Int32? idarticolo, idsottoconto;
        Boolean? swobsoleto;
        string tiposervizio;
        Boolean? swincidenzasalabreakfast, swincidenzasalalunch, swincidenzasaladinner;
        /// <summary>
        /// Starts as null. Replacing the collection goes through the Reparti setter and notifies.
        /// Adding or removing items is reported only by the collection's own CollectionChanged
        /// event, not by this class.
        /// </summary>
        System.Collections.ObjectModel.ObservableCollection<Servizireparti> reparti;

        public Int32 Id
        {
            get { return id; }
            set
            {
                id = value;
                base.OnPropertyChanged("Id");
            }
        } 
        public string Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                base.OnPropertyChanged("Codice");
            }
        }  
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                base.OnPropertyChanged("Descrizione");
            }
        }  
        public string CodiceIva
        {
            get { return codiceiva; }
            set
            {
                codiceiva = value;
                base.OnPropertyChanged("CodiceIva");
            }
        }     
        public Boolean? swAddebitoPersona
        {
            get { return swaddebitopersona; }
            set
            {
                swaddebitopersona = value;
                // The notification strings keep the lowercase sw prefix, matching the property
                // names exactly.
                base.OnPropertyChanged("swAddebitoPersona");
            }
        } 
        public Byte? Periodicita
        {
            get { return periodicita; }
            set
            {
                periodicita = value;
                base.OnPropertyChanged("Periodicita");
            }
        }   
        public Boolean? swAddebitoAgenzia
        {
            get { return swaddebitoagenzia; }
            set
            {
                swaddebitoagenzia = value;
                base.OnPropertyChanged("swAddebitoAgenzia");
            }
        } 
        public Int32? IdArticolo
        {
            get { return idarticolo; }
            set
            {
                idarticolo = value;
                base.OnPropertyChanged("IdArticolo");
            }
        }  
        public Int32? IdSottoconto
        {
            get { return idsottoconto; }
            set
            {
                idsottoconto = value;
                base.OnPropertyChanged("IdSottoconto");
            }
        }
        public Boolean? swObsoleto
        {
            get { return swobsoleto; }
            set
            {
                swobsoleto = value;
                base.OnPropertyChanged("swObsoleto");
            }
        }

        public string TipoServizio
        {
            get { return tiposervizio; }
            set
            {
                tiposervizio = value;
                base.OnPropertyChanged("TipoServizio");
            }
        }

        public Boolean? swIncidenzaSalaBreakfast
        {
            get { return swincidenzasalabreakfast; }
            set
            {
                swincidenzasalabreakfast = value;
                base.OnPropertyChanged("swIncidenzaSalaBreakfast");
            }
        }
        public Boolean? swIncidenzaSalaLunch
        {
            get { return swincidenzasalalunch; }
            set
            {
                swincidenzasalalunch = value;
                base.OnPropertyChanged("swIncidenzaSalaLunch");
            }
        }
        public Boolean? swIncidenzaSalaDinner
        {
            get { return swincidenzasaladinner; }
            set
            {
                swincidenzasaladinner = value;
                base.OnPropertyChanged("swIncidenzaSalaDinner");
            }
        }

        /// <summary>
        /// Each Servizireparti item carries its own IdServizio; this setter does not check that it
        /// matches Id.
        /// </summary>
        public System.Collections.ObjectModel.ObservableCollection<Servizireparti> Reparti
        {
            get { return reparti; }
            set
            {
                reparti = value;
                base.OnPropertyChanged("Reparti");
            }
        }
    }
}
