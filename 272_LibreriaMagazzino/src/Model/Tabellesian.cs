/*
 * Defines one entry of a type/code table, with a description, an acronym, an origin flag and two
 * free-text field lists, together with a list of Opzioni pairs. Stored properties notify through
 * the inherited OnPropertyChanged, while ListaOpzioni and every Opzioni member are plain
 * auto-properties. The IDataErrorInfo indexer checks only Tipo, Codice and Descrizione, and it
 * recomputes the shared IsValid flag on every call.
 */
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;

namespace LibreriaMagazzino.Model
{
    [Serializable]
    public class Tabellesian : ZENRELORModel, IDataErrorInfo
    {
        int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged();
            }
        }
        string tipo;
        [LunghezzaMax(10)]
        public string Tipo
        {
            get { return tipo; }
            set
            {
                tipo = value;
                OnPropertyChanged();
            }
        }
        string codice;
        [LunghezzaMax(10)]
        public string Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged();
            }
        }
        string descrizione;
        [LunghezzaMax(999)]
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged();
            }
        }
        string acronimo;
        [LunghezzaMax(10)]
        public string Acronimo
        {
            get { return acronimo; }
            set
            {
                acronimo = value;
                OnPropertyChanged();
            }
        }
        bool? sworiginespecifica;
        public bool? swOrigineSpecifica
        {
            get { return sworiginespecifica; }
            set
            {
                sworiginespecifica = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// CampiObbligatori and CampiFacoltativi are plain strings carrying LunghezzaMax(999);
        /// nothing here splits them or checks them against the other fields.
        /// </summary>
        string campiobbligatori;
        [LunghezzaMax(999)]
        public string CampiObbligatori
        {
            get { return campiobbligatori; }
            set
            {
                campiobbligatori = value;
                OnPropertyChanged();
            }
        }
        string campifacoltativi;
        [LunghezzaMax(999)]
        public string CampiFacoltativi
        {
            get { return campifacoltativi; }
            set
            {
                campifacoltativi = value;
                OnPropertyChanged();
            }
        }
        /// <summary>
        /// Starts as an empty collection, so it is not null on a new instance unless replaced. As
        /// an auto-property, replacing it raises no notification, while adds and removes are
        /// reported by the ObservableCollection itself.
        /// </summary>
        public ObservableCollection<Opzioni> ListaOpzioni { get; set; } = new ObservableCollection<Opzioni>();
        public string Error
        {
            get { return null; }
        }
        /// <summary>
        /// Tipo and Codice both carry LunghezzaMax(10) but are checked here only for null or empty.
        /// Asking for any column reruns all three checks: with Tipo empty, asking for "Codice"
        /// returns null and leaves IsValid false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string messaggio = "Campo obbligatorio";
                string ret = null;

                if (string.IsNullOrEmpty(Tipo)) { IsValid = false; if (columnName == "Tipo") ret = messaggio; }
                if (string.IsNullOrEmpty(Codice)) { IsValid = false; if (columnName == "Codice") ret = messaggio; }
                if (string.IsNullOrEmpty(Descrizione)) { IsValid = false; if (columnName == "Descrizione") ret = messaggio; }
                return ret;
            }
        }
    }

    /// <summary>
    /// Pair of alternative options, each with bridator own list of fields.
    /// </summary>
    [Serializable]
    public class Opzioni : ZENRELORModel
    {
        public string PrimaOpzione { get; set; }
        public string CampiOpzione { get; set; }
        public string Alternativa { get; set; }
        public string CampiAlternativa { get; set; }
    }
}
