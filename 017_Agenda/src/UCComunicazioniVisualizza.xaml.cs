using Agenda.Model;
using Agenda.VVModel;
using Libreria;
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Documents;
using System.Windows.Input;

namespace Agenda
{
    public partial class UCComunicazioniVisualizza : UserControl
    {
        public AgendaVVM model;
        private ContextMenu popupMenu;
        /// <summary>
        /// Starts true so the first Loaded fills the list. Later Loaded events reload only after a
        /// double click has set it back to true.
        /// </summary>
        bool Rivisualizza = true;

        public UCComunicazioniVisualizza(AgendaVVM model)
        {
            InitializeComponent();

            this.model = model;

            //Nella lista UC oltre al componente mettiamo anche il model perchè nel caso di torna indietro serve il model 
            //e in questo caso torna indietro è abilitato e quando clicco sul pulsante aggiorna la lista torna indietro essendoci 2 uc in lista
            // restituira quello prima di comunicazioni visualizza quindi anche se è in comunicazioni restituisce l'ui di comunicazioni
            // perchè è proprio comunicazio visualizza non comunicazoni quindi aggiungo i dati necessaria al ritorno indietro
            this.model.ListaUC = new Stack<UserControl>(20);
            this.model.ListaUC.Push(this);

            this.DataContext = this.model;

            popupMenu = this.model.CreaPopup();
            lstvComunicazioni.ContextMenu = popupMenu;

            // CreaPopup may return null, so the Opened handler is attached only when a menu
            // exists.
            if (popupMenu != null)
                popupMenu.Opened += popupMenu_Opened;
        }

        private void popupMenu_Opened(object sender, RoutedEventArgs e)
        {
            popupMenu = this.model.CreaPopup();

            //Aggiunto richiamo di lstvComunicazioni.ContextMenu = visto che la creazione del popup viene fatta ogni volta che si apre
            //quindi gli eventuali sottomenu devono esseere riagganciati
            lstvComunicazioni.ContextMenu = popupMenu;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("Comunicazioni");
        }

        private void lstvComunicazioni_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            // When this control is shown again, Loaded will reload the list.
            Rivisualizza = true;
            model.VediPageComunicazioni(false);
        }

        private void Hyperlink_Click(object sender, RoutedEventArgs e)
        {
            // Tag carries the attachment's file path. A missing file shows a message instead of
            // launching anything.
            string FileName = ((Hyperlink)sender).Tag.ToString();

            if (!File.Exists(FileName))
            {
                MessageBox.Show("Impossibile trovare il file", InfoGlobali.TitoloMessaggio);
            }
            else
                Libreria.Varie.ProcessStart(FileName);
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            if (Rivisualizza == true)
            {
                VisualizzaComunicazioni();

                Rivisualizza = false;
            }
        }

        private void cboStato_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            VisualizzaComunicazioni();
        }

        private void VisualizzaComunicazioni()
        {
            model.VisualizzaComunicazioni();
        }

        private void TextBox_LostFocus(object sender, RoutedEventArgs e)
        {
            // Setting Filter makes the view refresh, so every item is tested again against the
            // text just typed.
            model.LComunicazioniView = CollectionViewSource.GetDefaultView(model.LComunicazioni);
            model.LComunicazioniView.Filter = new Predicate<object>(model.LComunicazioniFiltroDati);
        }
    }
}
