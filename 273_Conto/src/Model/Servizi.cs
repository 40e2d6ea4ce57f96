/*
 * Data-bound record for a service, with its VAT code, hotel-related flags, end-of-use date,
 * company id and the list of per-department rows in Reparti. Each setter writes its private field
 * and then raises OnPropertyChanged with the property's exact name, so changes reach the bound
 * views. The nullable bool flags have three states, and null stays distinct from false.
 */
using System;
using System.Windows;
using LibreriaMath = Libreria.FunzioniMatematiche;
using LibreriaStringhe = Libreria.FunzioniStringhe;
using LibreriaDate = Libreria.FunzioniDate;
using System.Collections.ObjectModel;
using Controlli;
using Libreria;

namespace Conto.Model
{
    public class Servizi : ZENRELORModel
    {
        int id;
        string codice;
        string descrizione;
        string codiceiva;
        bool? htlswaddebitopersona;
        byte? htlperiodicita;
        DateTime? datafineutilizzo;
        string htltiposervizio;
        bool? htlswincidenzasalabreakfast;
        bool? htlswincidenzasalalunch;
        bool? htlswincidenzasaladinner;
        bool? swcodiceivaservizialberghieri;
        short idaziende;
        bool? htlswserviziomance;
        /// <summary>
        /// This field is null until something assigns Reparti, so readers have to handle a missing
        /// collection.
        /// </summary>
        ObservableCollection<Servizireparti> reparti;
        bool? swgruppomerceologicosolofood;
        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        public string Codice { get { return codice; } set { codice = value; OnPropertyChanged("Codice"); } }
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        public string CodiceIva { get { return codiceiva; } set { codiceiva = value; OnPropertyChanged("CodiceIva"); } }
        /// <summary>
        /// The notification strings keep the property names' lowercase "htl" and "sw" prefixes
        /// exactly, so renaming a property means changing its string as well.
        /// </summary>
        public bool? htlswAddebitoPersona { get { return htlswaddebitopersona; } set { htlswaddebitopersona = value; OnPropertyChanged("htlswAddebitoPersona"); } }
        public byte? htlPeriodicita { get { return htlperiodicita; } set { htlperiodicita = value; OnPropertyChanged("htlPeriodicita"); } }
        /// <summary>
        /// A null date means no end-of-use date is stored, which is different from any actual date
        /// value.
        /// </summary>
        public DateTime? DataFineUtilizzo { get { return datafineutilizzo; } set { datafineutilizzo = value; OnPropertyChanged("DataFineUtilizzo"); } }
        public string htlTipoServizio { get { return htltiposervizio; } set { htltiposervizio = value; OnPropertyChanged("htlTipoServizio"); } }
        public bool? htlswIncidenzaSalaBreakfast { get { return htlswincidenzasalabreakfast; } set { htlswincidenzasalabreakfast = value; OnPropertyChanged("htlswIncidenzaSalaBreakfast"); } }
        public bool? htlswIncidenzaSalaLunch { get { return htlswincidenzasalalunch; } set { htlswincidenzasalalunch = value; OnPropertyChanged("htlswIncidenzaSalaLunch"); } }
        public bool? htlswIncidenzaSalaDinner { get { return htlswincidenzasaladinner; } set { htlswincidenzasaladinner = value; OnPropertyChanged("htlswIncidenzaSalaDinner"); } }
        public bool? swCodiceIvaServiziAlberghieri { get { return swcodiceivaservizialberghieri; } set { swcodiceivaservizialberghieri = value; OnPropertyChanged("swCodiceIvaServiziAlberghieri"); } }
        /// <summary>
        /// Unlike most of the ids here, IdAziende is a non-nullable short, so an unassigned record
        /// reads as 0 rather than null.
        /// </summary>
        public short IdAziende { get { return idaziende; } set { idaziende = value; OnPropertyChanged("IdAziende"); } }
        public bool? htlswServizioMance { get { return htlswserviziomance; } set { htlswserviziomance = value; OnPropertyChanged("htlswServizioMance"); } }
        /// <summary>
        /// Assigning a new collection raises PropertyChanged for Reparti. Adding or removing items
        /// inside the existing collection raises only the collection's own CollectionChanged event,
        /// not this notification.
        /// </summary>
        public ObservableCollection<Servizireparti> Reparti { get { return reparti; } set { reparti = value; OnPropertyChanged("Reparti"); } }
        public bool? swGruppoMerceologicoSoloFood { get { return swgruppomerceologicosolofood; } set { swgruppomerceologicosolofood = value; OnPropertyChanged("swGruppoMerceologicoSoloFood"); } }

    }
}
