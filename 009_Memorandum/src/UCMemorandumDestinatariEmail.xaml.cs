/*
 * Code-behind for the view that edits the email recipient list of the current memorandum, working
 * on a MemorandumVVM shared with the other memorandum views. Addresses are added through an
 * InputBox with a case-insensitive duplicate check and removed by double-click after confirmation,
 * both directly on ItemCorrente.ListaDestinatari. The select-all handlers flip Selezione on every
 * entry of ListaDestinatariEmail, and the type combo decides which filter combos are shown. Exit,
 * load and confirm are delegated to the view model.
 */
using Controlli;
using Memorandum.VVModel;
using Memorandum.Model;
using Libreria;
using System;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Linq;

namespace Memorandum
{
    public partial class UCMemorandumDestinatariEmail : UserControl
    {
        /// <summary>
        /// Shared view model, also used as DataContext; every handler dereferences it, so they
        /// depend on the constructor that receives the model.
        /// </summary>
        private MemorandumVVM model = null;

        public UCMemorandumDestinatariEmail()
        {
        }

        public UCMemorandumDestinatariEmail(MemorandumVVM model)
        {
            InitializeComponent();
            this.model = model;
            // Bindings and handlers use the same instance, so edits made here are visible to the
            // view model.
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageDestinatariEmail();
        }

        private void btnAggiungi_Click(object sender, RoutedEventArgs e)
        {
            InputBox ib = new InputBox("Indirizzo E-mail", TipoTexbox.Testo, 150);
            ib.ShowDialog();
            // A null Valore means the dialog gave no value, so nothing is added.
            if (ib.Valore == null) return;

            // Both sides are lowercased, so "ABC" and "abc" count as the same address and the
            // second one is silently skipped.
            if (model.ItemCorrente.ListaDestinatari.FirstOrDefault(x => x.IndirizzoEmail.ToLower() == ib.ValoreStringa.ToLower()) == null)
            {
                // Only the address is filled in on the new recipient.
                Memorandumdestinatari NewItem = new Memorandumdestinatari();
                NewItem.IndirizzoEmail = ib.ValoreStringa;
                model.ItemCorrente.ListaDestinatari.Add(NewItem);
            }
        }

        private void btnCarica_Click(object sender, RoutedEventArgs e)
        {
            model.LeggiDestinatariEmail();
        }

        private void lvDestinatari_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A double-click with no selected row does nothing.
            if (lvDestinatari.SelectedItem == null) return;
            Memorandumdestinatari i = lvDestinatari.SelectedItem as Memorandumdestinatari;
            // Answering No leaves the list untouched; Yes removes that recipient from the current
            // memorandum.
            if (MessageBox.Show("Confermi la cancellazione dell'indirizzo " + i.IndirizzoEmail, InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question) == MessageBoxResult.No) return;
            model.ItemCorrente.ListaDestinatari.Remove(i);
        }

        private void btnConferma_Click(object sender, RoutedEventArgs e)
        {
            model.ConfermaDestinatariEmail();
        }

        private void SelezionaTutto(object sender, RoutedEventArgs e)
        {
            // The list is null until it has been filled, and then select-all does nothing.
            if (model.ListaDestinatariEmail != null)
            {
                foreach (Anagrafica i in model.ListaDestinatariEmail)
                    i.Selezione = true;
            }
        }

        private void DeselezionaTutto(object sender, RoutedEventArgs e)
        {
            if (model.ListaDestinatariEmail != null)
            {
                // Clears Selezione on every entry, mirroring SelezionaTutto.
                foreach (Anagrafica i in model.ListaDestinatariEmail)
                    i.Selezione = false;
            }
        }

        private void cmbTipo_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // With no type chosen, the current visibility is left as it is.
            if (model.TipoDestinatariEmail == null) return;

            // All filter pairs are hidden first, so only those for the new type end up visible.
            lblStudi.Visibility = Visibility.Collapsed;
            cmbStudi.Visibility = Visibility.Collapsed;
            lblRaggruppamenti.Visibility = Visibility.Collapsed;
            cmbRaggruppamenti.Visibility = Visibility.Collapsed;
            lblProdotti.Visibility = Visibility.Collapsed;
            cmbProdotti.Visibility = Visibility.Collapsed;

            // Id 1 shows the studi and raggruppamenti filters, Id 4 shows the prodotti filter, and
            // any other Id leaves all of them hidden.
            if (model.TipoDestinatariEmail.Id == 1) // studio
            {
                lblStudi.Visibility = Visibility.Visible;
                cmbStudi.Visibility = Visibility.Visible;
                lblRaggruppamenti.Visibility = Visibility.Visible;
                cmbRaggruppamenti.Visibility = Visibility.Visible;
            }
            else if (model.TipoDestinatariEmail.Id == 4) // prodotto
            {
                lblProdotti.Visibility = Visibility.Visible;
                cmbProdotti.Visibility = Visibility.Visible;
            }
        }
    }
}
