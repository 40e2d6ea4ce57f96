/*
 * Loads the settings record and the causal list from the provider once, in the constructor. It
 * also builds two fixed code lists for the RID fields and hands the record back to the provider on
 * Aggiorna. ItemCorrente and ListaCausali raise notices when replaced; the two fixed lists and
 * ListaUC do not.
 */
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows.Controls;
using DatiGeneraliEffetti.DataAccess;
using DatiGeneraliEffetti.Model;

namespace DatiGeneraliEffetti.VVModel
{
    public class DatiGeneraliEffettiVVM : INotifyPropertyChanged
    {
        public event PropertyChangedEventHandler PropertyChanged;
        /// <summary>
        /// This public field stays null here; Page1 creates it and pushes the editor control onto
        /// it.
        /// </summary>
        public Stack<UserControl> ListaUC;

        protected void OnPropertyChanged(string propertyName)
        {
            // The null check means raising a change with no subscribers does nothing.
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        Dgmagazzino itemcorrente;
        public Dgmagazzino ItemCorrente { get => itemcorrente; set { itemcorrente = value; OnPropertyChanged("ItemCorrente"); } }

        ObservableCollection<Causalicontabili> listacausali;
        public ObservableCollection<Causalicontabili> ListaCausali { get => listacausali; set { listacausali = value; OnPropertyChanged("ListaCausali"); } }
        
        /// <summary>
        /// These are auto-properties without notices, filled once in the constructor. Replacing
        /// either list later would not refresh bindings.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaSchemaRid { get; set; }

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipologiaRid { get; set; }

        DatiGeneraliEffettiProvider provider;
        public DatiGeneraliEffettiVVM(DatiGeneraliEffettiProvider provider)
        {
            this.provider = provider;

            // Both loads finish before the constructor returns, so the model is populated when
            // Page1 passes it to the control.
            ItemCorrente = this.provider.GetDGEffetti();

            ListaCausali = provider.GetCausaliContabili();

            ListaSchemaRid = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            // The first entry has a null code, so choosing Non gestito stores null in the record's
            // string field.
            ListaSchemaRid.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = null, Descrizione = "Non gestito" });
            ListaSchemaRid.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "CORE", Descrizione = "CORE" });
            ListaSchemaRid.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "B2B", Descrizione = "B2B" });

            ListaTipologiaRid = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipologiaRid.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = null, Descrizione = "Non gestito" });
            ListaTipologiaRid.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "FRST", Descrizione = "Prima di una serie di disposizioni" });
            ListaTipologiaRid.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "RCUR", Descrizione = "Serie di incassi a scadenze regolari" });
            ListaTipologiaRid.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "FNAL", Descrizione = "Ultima di una serie di disposizione" });
            ListaTipologiaRid.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "OOFF", Descrizione = "Singola non ripetuta" });
        }

        /// <summary>
        /// Sends ItemCorrente, with whatever edits its bindings made, to the provider.
        /// </summary>
        public void Aggiorna()
        {
            if (!provider.Aggiorna(ItemCorrente))
            {
            }
        }
    }
}
