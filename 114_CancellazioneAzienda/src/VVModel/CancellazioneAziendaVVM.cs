/*
 * Holds the company list shown by the deletion screen and carries out its commands. The list is
 * loaded from the provider on construction and reloaded after deletions. The view sets Selezione
 * on items, either directly or through SelezionaStudio, and Cancella deletes the flagged items one
 * by one through the provider.
 */
using CancellazioneAzienda.DataAccess;
using CancellazioneAzienda.Model;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Controlli;
using Libreria;

namespace CancellazioneAzienda.VVModel
{
    public class CancellazioneAziendaVVM : ZENRELORModel
    {
        /// <summary>
        /// Stack of user controls for the screen; Page1 creates it and pushes the initial control.
        /// </summary>
        public Stack<System.Windows.Controls.UserControl> ListaUC;

        CancellazioneAziendaProvider provider = null;
        ObservableCollection<Aziende> listaaziende = null;
       
        public ObservableCollection<Aziende> ListaAziende
        {
            get
            {
                return listaaziende;
            }
            set
            {
                listaaziende = value;
                OnPropertyChanged("ListaAziende");
            }
        }
        public CancellazioneAziendaVVM(CancellazioneAziendaProvider provider)
        {
            this.provider = provider;
            ListaAziende = this.provider.CaricaAziende() as ObservableCollection<Aziende>;
        }

        public bool CanCommand()
        {
            return true;
        }

        public void Chiudi()
        {
            InfoGlobali.ChiudiPagina("CancellazioneAzienda");
        }

        internal void Cancella(Controlli.ListView listView1)
        {
            var res = System.Windows.MessageBox.Show("Confermi la cancellazione delle aziende selezionate?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No);
            // The dialog defaults to No; only a Yes answer goes on to delete.
            if (res == MessageBoxResult.No) return;

            Mouse.OverrideCursor = Cursors.Wait;
            var linee = ListaAziende.Where(x => x.Selezione == true);
            foreach (var item in linee)
            {
                // The index in ListaAziende is used to find the row in listView1.Items, so the
                // list view must show the collection in the same order.
                int indice = ListaAziende.IndexOf(item);
                listView1.SelectedItem = item;
                listView1.ScrollIntoView(listView1.Items[indice]);

                provider.Cancella(item.Id);
            }

            Mouse.OverrideCursor = Cursors.Arrow;
            System.Windows.MessageBox.Show("Fine cancellazione!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            // Reloading replaces the collection with fresh objects, which drops deleted companies
            // and resets every selection flag to false.
            ListaAziende = provider.CaricaAziende() as ObservableCollection<Aziende>;
        }

        internal void SelezionaStudio()
        {
            InputBox box = new InputBox("Imposta lo studio", TipoTexbox.NumeroIntero, 2);
            if (box.ShowDialog() && box.Valore != null)
            {
                int studio = box.ValoreIntero;
                // The selection becomes exactly the companies of the entered studio. For example,
                // entering 3 flags the companies with IdStudio 3 and clears all others.
                foreach (var item in ListaAziende)
                {
                    item.Selezione = false;
                    if (item.IdStudio == studio)
                        item.Selezione = true;
                }
            }
        }
    }
}
