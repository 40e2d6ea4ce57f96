/*
 * Drives both the list and the edit controls by holding the loaded codes, the record being edited,
 * whether it is new, and the two commands the edit control binds to. Aggiungi or Modifica sets
 * ItemCorrente and NuovoItem before showing the edit control through the ListaUC stack. Aggiorna
 * and Cancella then call the provider and, only when it succeeds, reload the list, leave the edit
 * control and announce the new list. TipoConverter turns a stored Tipo number into its label for
 * display.
 */
using CodiciPresenza.DataAccess;
using CodiciPresenza.Model;
using Controlli.Command;
using Libreria.GestioneTabelle;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Globalization;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;

namespace CodiciPresenza.VVModel
{
    public class CodiciPresenzaVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Navigation stack of controls. It is assigned from outside after construction and handed
        /// to the InfoPage calls that show and leave the edit control.
        /// </summary>
        public Stack<UserControl> ListaUC;
        private Model.CodiciPresenza itemcorrente;
        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }
         public event PropertyChangedEventHandler PropertyChanged;
        CodiciPresenzaProvider provider;
        public Model.CodiciPresenza ItemCorrente
        {
            get { return itemcorrente; }
            set
            {
                itemcorrente = value;
                OnPropertyChanged("ItemCorrente");
            }
        }
        /// <summary>
        /// Replaced as a whole on reload, and its setter raises no notice, so AggiornaStato raises
        /// one afterwards.
        /// </summary>
        public ObservableCollection<Model.CodiciPresenza> ListaCodiciPresenza { get; set; }
        public ObservableCollection<Tabelle> ListaTipi { get; set; }
        public ObservableCollection<Tabelle> ListaTipiEvento { get; set; }
        /// <summary>
        /// Chooses between insert and update in Aggiorna and turns on the duplicate check. Aggiungi
        /// and Modifica set it just before the edit control appears.
        /// </summary>
        public bool NuovoItem = false;
        public CodiciPresenzaVVM(CodiciPresenzaProvider provider)
        {          
            this.provider = provider;
            ListaCodiciPresenza= this.provider.GetCodiciPresenza();
            ListaTipi = new ObservableCollection<Tabelle>();
            // Codes are kept as strings here while the model's Tipo is a byte. Not every number is
            // listed; for example, 8 and 10 are absent.
            ListaTipi.Add(new Tabelle { Codice = "0", Descrizione = "NON DEFINITO" });
            ListaTipi.Add(new Tabelle { Codice = "1", Descrizione = "MALATTIA" });
            ListaTipi.Add(new Tabelle { Codice = "2", Descrizione = "INFORTUNIO" });
            ListaTipi.Add(new Tabelle { Codice = "3", Descrizione = "MATERNITA'" });
            ListaTipi.Add(new Tabelle { Codice = "4", Descrizione = "FERIE" });
            ListaTipi.Add(new Tabelle { Codice = "5", Descrizione = "ROL" });
            ListaTipi.Add(new Tabelle { Codice = "6", Descrizione = "CIG" });
            ListaTipi.Add(new Tabelle { Codice = "7", Descrizione = "FESTIVITA'" });
            ListaTipi.Add(new Tabelle { Codice = "9", Descrizione = "ALTRE RETRIBUITE" });
            ListaTipi.Add(new Tabelle { Codice = "11", Descrizione = "SCIOPERO" });
            ListaTipi.Add(new Tabelle { Codice = "12", Descrizione = "RITARDO" });
            ListaTipi.Add(new Tabelle { Codice = "13", Descrizione = "PERMESSI" });
            ListaTipi.Add(new Tabelle { Codice = "14", Descrizione = "INGIUSTIFICATO" });
            ListaTipi.Add(new Tabelle { Codice = "19", Descrizione = "ALTRE NON RETRIBUITE" });
            ListaTipi.Add(new Tabelle { Codice = "21", Descrizione = "STRAORDINARIO" });
            // The fixed table is loaded first, and three extra event types are then appended to
            // it.
            ListaTipiEvento = Libreria.GestioneTabelle.GestoreTabelle.GetTabelle(69, ValoreNullo.Vuoto);
            ListaTipiEvento.Add(new Tabelle { Codice = "T", Descrizione = "MATERNITA'" });
            ListaTipiEvento.Add(new Tabelle { Codice = "G", Descrizione = "CONG.PARENTALE GIORNI" });
            ListaTipiEvento.Add(new Tabelle { Codice = "F", Descrizione = "MATERNITA' FACOLTATIVA" });
            // The second lambda is each command's enable check, so saving follows
            // ItemCorrente.IsValid and deleting follows whether the record has a stored Id.
            AggiornaCommand = new DelegateCommand(o => Aggiorna(), o => AbilitaAggiornaCommand());
            CancellaCommand = new DelegateCommand(o => Cancella(), o => AbilitaCancellaCommand());
        }
        private bool AbilitaAggiornaCommand()
        {
            return ItemCorrente.IsValid;
        }
        private bool AbilitaCancellaCommand()
        {
            if (ControlloCommand())
                return true;
            else
                return false;
        }
        /// <summary>
        /// An Id of 0 means the record has not been stored yet, as with a fresh record from
        /// Aggiungi, so delete stays disabled for it.
        /// </summary>
        private bool ControlloCommand()
        {
           if (ItemCorrente.Id == 0)
                return false;
            else
                return true;
        }
        /// <summary>
        /// Without this notice, bindings would keep showing the collection from before the reload.
        /// </summary>
        private void AggiornaStato()
        {
            OnPropertyChanged("ListaCodiciPresenza");
        }
        protected void OnPropertyChanged(string propertyName)
        {
            if (this.PropertyChanged != null)
                this.PropertyChanged(
                       this, new PropertyChangedEventArgs(propertyName));
        }
  
         public void Aggiungi()
        {
            this.ItemCorrente = new Model.CodiciPresenza();
            NuovoItem = true;
            VediPageGestione();
        }
        public void Modifica(Model.CodiciPresenza item)
        {
            this.ItemCorrente = item;
            NuovoItem = false;
            VediPageGestione();
        }
        /// <summary>
        /// Reloads the codes from the database before popping the edit control off ListaUC.
        /// </summary>
        public void EsciPageGestione()
        {
            this.ListaCodiciPresenza = provider.GetCodiciPresenza();
            Libreria.InfoPage.EsciPage(ListaUC);
        }

        public void VediPageGestione()
        {
            Libreria.InfoPage.VediPage<UCCodiciPresenzaGestione> (ListaUC, this);
        }

        /// <summary>
        /// Duplicate codes are checked only for new records, by exact match against the loaded
        /// list. With FE already listed, a new FE is refused with a message, while fe goes on to
        /// the provider. A failed save keeps the edit control open.
        /// </summary>
        public void Aggiorna()
        {
            if (NuovoItem && ListaCodiciPresenza.Where(z => z.Codice == ItemCorrente.Codice).Count() > 0)
            {
                MessageBox.Show("Attenzione! Codice già presente.", Libreria.InfoGlobali.TitoloMessaggio);
                return;
            }
            if (!provider.Aggiorna(this.ItemCorrente, NuovoItem))
                return;
            EsciPageGestione();
            AggiornaStato();
          

        }
        public void Cancella()
        {
            // The default button is No, and any answer other than No goes on to delete.
            if (MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo,
                MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    return;
            // If the delete fails, the edit control stays open with the same record.
            if (!provider.Cancella(this.ItemCorrente))
                return;
            this.EsciPageGestione();

            AggiornaStato();


        }
    }
    /// <summary>
    /// One-way display converter from a stored Tipo to its label. ConvertBack returns null, so it
    /// does not write values back.
    /// </summary>
    public class TipoConverter : IValueConverter
    {
        public object Convert(object value, Type targetType, object parameter, CultureInfo culture)
        {
            string risultato = null;
            // The value is matched by its text, so byte 4 becomes "4" and then FERIE. Any number
            // without a case, such as 8, is shown as its digits.
            switch (value.ToString())
            {
                case "0":
                    risultato = "NON DEFINITO";
                    break;
                case "1":
                    risultato = "MALATTIA";
                    break;
                case "2":
                    risultato = "INFORTUNIO";
                    break;
                case "3":
                    risultato = "MATERNITA'";
                    break;
                case "4":
                    risultato = "FERIE";
                    break;
                case "5":
                    risultato = "ROL";
                    break;
                case "6":
                    risultato = "CIG'";
                    break;
                case "7":
                    risultato = "FESTIVITA'";
                    break;
                case "9":
                    risultato = "ALTRE RETRIBUITE";
                    break;
                case "11":
                    risultato = "SCIOPERO";
                    break;
                case "12":
                    risultato = "RITARDO";
                    break;
                case "13":
                    risultato = "PERMESSI NON RETRIBUITI";
                    break;
                case "14":
                    risultato = "INGIUSTIFICATO";
                    break;
                case "19":
                    risultato = "ALTRE NON RETRIBUITE";
                    break;
                case "21":
                    risultato = "STRAORDINARIO";
                    break;
                default:
                    risultato = value.ToString();
                    break;
            }
            return risultato;
        }
        public object ConvertBack(object value, Type targetType, object parameter, CultureInfo culture)
        {
            return null;
        }
    }
}
