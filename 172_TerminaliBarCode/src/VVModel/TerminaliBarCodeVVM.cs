/*
 * View-model for the list of barcode terminals and their edit screen. The constructor loads the
 * list from parameter table "TBC". Aggiungi or Modifica set ItemCorrente and call
 * VediPageGestione, which creates both commands and shows the edit control through ListaUC.
 * Aggiorna and Cancella save or delete through TabellaParametri, and on success EsciPageGestione
 * reloads the list, leaves the edit screen and disposes the commands. ListaUC is assigned by the
 * caller, not by this class, and must be set before an edit screen opens.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows.Controls;
using Controlli.Command;
using System.Windows;
using System.Linq;
using TerminaliBarCode.DataAccess;
using LibreriaModelStampe.Model;
using Libreria;

namespace TerminaliBarCode.VVModel
{
    public class TerminaliBarCodeVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Navigation stack handed to InfoPage for both showing and leaving the edit screen; Page1
        /// creates and seeds it.
        /// </summary>
        public Stack<UserControl> ListaUC;

        private TerminaliBarCodeProvider provider;

        private Terminale itemcorrente;
        private ObservableCollection<Terminale> listaterminalibarcode;

        //COMMAND
        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }



        //PROPERTY
        public Terminale ItemCorrente
        {
            get { return itemcorrente; }

            set
            {
                itemcorrente = value;
                OnPropertyChanged("ItemCorrente");
            }
        }

        public ObservableCollection<Terminale> ListaTerminaliBarcode
        {
            get { return listaterminalibarcode; }
            set
            {
                listaterminalibarcode = value;
                OnPropertyChanged("ListaTerminaliBarcode");
            }
        }



        //COSTRUTTORE
        public TerminaliBarCodeVVM(TerminaliBarCodeProvider provider)
        {
            this.provider = provider;

            LeggiTabelle();
        }

        #region METODI PAGINA PRINCIPALE
        private void LeggiTabelle()
        {
            ListaTerminaliBarcode = TabellaParametri.LetturaTabella<Terminale>("TBC", new Terminale());
        }

        //Metodi di abilitazione
        private bool AbilitaAggiornaCommand()
        {
            return ItemCorrente.IsValid;
        }


        private bool AbilitaCancellaCommand()
        {
            // Deletion is disabled for an unsaved item (Id 0), such as one just created by
            // Aggiungi; a null ItemCorrente falls through to true.
            if (ItemCorrente != null && ItemCorrente.Id == 0) return false;
            return true;
        }



        public void Aggiungi()
        {
            ItemCorrente = new Terminale();
            VediPageGestione();
        }

        public void Modifica(Terminale item)
        {
            ItemCorrente = new Terminale();
            ItemCorrente = item;
            VediPageGestione();
        }
        #endregion

        #region METODI PAGINA GESTIONE

        public void Aggiorna()
        {
            // Rejects a duplicate code: another entry with the same Codice but a different Id.
            // Example: editing Id 5 with code "A" is refused if Id 7 already has "A", while
            // matching its own row with Id 5 is allowed.
            if (ListaTerminaliBarcode.Where(z => z.Codice == ItemCorrente.Codice && z.Id != ItemCorrente.Id).Count() > 0)
            {
                MessageBox.Show("Attenzione! Lettore già presente.", InfoGlobali.TitoloMessaggio);
                return;
            }

            // When the save fails, the edit screen stays open.
            if (!TabellaParametri.AggiornaTabella(ItemCorrente, "TBC")) return;

            EsciPageGestione();
        }

        

        public void Cancella()
        {
            // No is passed as the default result, and answering No leaves without deleting
            // anything.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;

            if (!TabellaParametri.CancellaTabella(ItemCorrente.Id)) return;

            EsciPageGestione();
        }


        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }


        public void EsciPageGestione()
        {
            // Reloads before leaving so the list screen shows the saved or deleted row.
            LeggiTabelle();

            InfoPage.EsciPage(ListaUC);

            // Each VediPageGestione call creates new commands, so every exit disposes the current
            // pair.
            AggiornaCommand.Dispose();
            CancellaCommand.Dispose();
        }

        public void VediPageGestione()
        {
            // Commands must exist before the edit screen is shown, since bridator buttons bind to them
            // on load.
            AggiornaCommand = new DelegateCommand((o) => Aggiorna(), (o) => AbilitaAggiornaCommand());
            CancellaCommand = new DelegateCommand((o) => Cancella(), (o) => AbilitaCancellaCommand());


            InfoPage.VediPage<UCTerminaliBarCodeGestione>(ListaUC, this);
        }
        #endregion

        public event PropertyChangedEventHandler PropertyChanged;


    }
}
