/*
 * Defines the objects that the provider fills from and writes back to the database: a negotiation
 * with its list of contacts, plus plain anagrafica and technician entries. Negotiations and
 * contacts report validation through IDataErrorInfo. For both, the only rule is that Descrizione
 * is not null or empty, and IsValid applies the same test.
 */
using Libreria.GestioneTabelle;
using System;
using System.Collections.ObjectModel;

namespace ContattiCommerciali.Model
{
    /// <summary>
    /// The negotiation as shown and edited. Tipo and Stato hold table entries whose Codice is what
    /// gets stored.
    /// </summary>
    public class ContattiCommerciali : Libreria.ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {

        private Anagrafica anagrafica;
        public int Id { get; set; }
        /// <summary>
        /// Anagrafica is the only property here that raises OnPropertyChanged. Changes made in code
        /// to any other property are not announced to bindings.
        /// </summary>
        public Anagrafica Anagrafica
        {
            get
            {
                return anagrafica;

            }
            set
            {

                anagrafica = value;

                OnPropertyChanged("Anagrafica");

            }
        }

        public string Descrizione { get; set; }
        public Libreria.GestioneTabelle.Tabelle Tipo { get; set; }
        public string Segnalatore { get; set; }
        public Tecnici Tecnico { get; set; }
        public Libreria.GestioneTabelle.Tabelle Stato { get; set; }
        public DateTime DataContatto { get; set; }
        public bool? FlagTelefonata { get; set; }
        public bool? FlagVisita { get; set; }
        public bool? FlagDimostrazione { get; set; }
        public bool? FlagDocumentazione { get; set; }
        public bool? FlagOfferta { get; set; }
        public string Altro { get; set; }
        public string Opportunita { get; set; }
        public string Relazioni { get; set; }
        public string Valutazioni { get; set; }
        /// <summary>
        /// Contact being created or edited; the provider's contact save and delete methods read bridator
        /// Id, Data and Descrizione.
        /// </summary>
        public Contatti ContattoCorrente { get; set; }
        /// <summary>
        /// The provider fills this list from the negotiation's contacts. AggiornaCC does not write
        /// it back; contacts are saved one at a time through ContattoCorrente.
        /// </summary>
        public ObservableCollection<Contatti> Contatti { get; set; }

        /// <summary>
        /// False exactly when Descrizione is null or empty, the same test the indexer reports on.
        /// </summary>
        public bool IsValid
        {
            get
            {
                return Controllo();
            }
        }

        public string Error
        {
            // No object-level message is ever reported; errors come only through the per-column
            // indexer.
            get { return null; }
        }


        /// <summary>
        /// Only "Descrizione" is checked. Any other column name returns null, so an empty
        /// Segnalatore, for example, raises no error.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                string result = null;
                switch (columnName)
                {
                    case "Descrizione":
                        if (ControlloDescrizione())
                            result = "La descrizione deve essere presente";
                        break;                   
                }
                return result;
            }
        }

        private bool ControlloDescrizione()
        {
            return string.IsNullOrEmpty(Descrizione);
        }
        private bool Controllo()
        {
            if (ControlloDescrizione())
                return false;
            return true;
        }

    }

    /// <summary>
    /// Uses the same Descrizione rule as the negotiation. It has no base class, so nothing here
    /// raises change notification.
    /// </summary>
    public class Contatti : System.ComponentModel.IDataErrorInfo
    {

        public int Id { get; set; }
        public Tecnici Tecnico { get; set; }
        public DateTime Data { set; get; }

        public string Descrizione { set; get; }

        public bool IsValid
        {
            get
            {
                return Controllo();
            }
        }

        public string Error
        {
            get { return null; }
        }


        public string this[string columnName]
        {
            get
            {
                string result = null;
                switch (columnName)
                {

                    case "Descrizione":
                        if (ControlloDescrizione())
                            result = "La descrizione deve essere presente";
                        break;
                }
                return result;
            }
        }

        private bool ControlloDescrizione()
        {
            return string.IsNullOrEmpty(Descrizione);
        }
        private bool Controllo()
        {
            if (ControlloDescrizione())
                return false;
            return true;
        }
    }
    /// <summary>
    /// The provider maps Telefono, Fax and IndirizzoWeb to database columns that have different
    /// names.
    /// </summary>
    public class Anagrafica : Libreria.ZENRELORModel
    {

        public int Id { get; set; }
        public string RagionprineVane { get; set; }
        public string Telefono { get; set; }
        public string Fax { get; set; }
        public string IndirizzoWeb { get; set; }
        public string IndirizzoEmail { get; set; }

    }

    public class Tecnici
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        /// <summary>
        /// IdAnagrafica is the Id of the technician's anagrafica row. The provider fills
        /// Descrizione from that row's RagionprineVane.
        /// </summary>
        public int IdAnagrafica { get; set; }

    }
}
