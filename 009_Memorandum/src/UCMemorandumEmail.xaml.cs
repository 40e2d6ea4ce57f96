/*
 * Code-behind for the memorandum view used when the memorandum is an email, working on the same
 * MemorandumVVM as the other views. Recipients are added and removed on
 * ItemCorrente.ListaDestinatari the same way as in the recipient view, one attachment path can be
 * picked, and loading and sending are delegated to the view model. Changing the type away from "E"
 * hands control back to the general edit view.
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
    public partial class UCMemorandumEmail : UserControl
    {
        private MemorandumVVM model = null;

        public UCMemorandumEmail()
        {
        }

        public UCMemorandumEmail(MemorandumVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void cmbTipo_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // The reverse of the edit view's switch: any type other than "E" sends the user back
            // to the general view.
            if (model.ItemCorrente.Tipo != "E") model.VediGestione();
        }

        private void btnAggiungi_Click(object sender, RoutedEventArgs e)
        {
            InputBox ib = new InputBox("Indirizzo E-mail", TipoTexbox.Testo, 100);
            // The dialog is widened to 800 after creation.
            ib.Width = 800;
            ib.ShowDialog();
            if (ib.Valore == null) return;

            // Case-insensitive check, so an address already present with different casing is not
            // added again.
            if (model.ItemCorrente.ListaDestinatari.FirstOrDefault(x => x.IndirizzoEmail.ToLower() == ib.ValoreStringa.ToLower()) == null)
            {
                Memorandumdestinatari NewItem = new Memorandumdestinatari();
                NewItem.IndirizzoEmail = ib.ValoreStringa;
                model.ItemCorrente.ListaDestinatari.Add(NewItem);
            }
        }

        private void btnCarica_Click(object sender, RoutedEventArgs e)
        {
            model.CaricaDestinatariEmail();
        }

        private void lvDestinatari_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Double-clicking with no row selected is ignored.
            if (lvDestinatari.SelectedItem == null) return;
            Memorandumdestinatari i = lvDestinatari.SelectedItem as Memorandumdestinatari;
            // Removal happens only after the user answers Yes.
            if (MessageBox.Show("Confermi la cancellazione dell'indirizzo " + i.IndirizzoEmail, InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question) == MessageBoxResult.No) return;
            model.ItemCorrente.ListaDestinatari.Remove(i);
        }

        private void btnInvia_Click(object sender, RoutedEventArgs e)
        {
            model.InviaEmail();
        }

        private void Allegati_Click(object sender, RoutedEventArgs e)
        {
            string[] s = Varie.SceltaFile();
            // Only a single chosen file is stored, replacing any previous attachment; zero or
            // several files leave Allegati unchanged.
            if (s.Count() == 1) model.ItemCorrente.Allegati = s[0];
        }
    }
}
