/*
 * Edit control for the item the shared DelegheVVM currently holds. Most buttons hand their click
 * to a model method, and a double-clicked Tributi row is sent to CancellaUtilizzo. Two field
 * checks run here rather than in the model. The IBAN is upper-cased and then checked, and an error
 * box is shown without blocking. The txtCommittente check marks the box invalid and cancels the
 * loss of focus.
 */
using Deleghe.Model;
using Deleghe.VVModel;
using Microsoft.EntityFrameworkCore;
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Deleghe
{
    /// <summary>
    /// Interaction logic for UCDelegheGestione.xaml
    /// </summary>
    public partial class UCDelegheGestione : UserControl
    {

        private DelegheVVM model = null;

        /// <summary>
        /// This constructor runs neither InitializeComponent nor the model assignment, so model
        /// stays null.
        /// </summary>
        public UCDelegheGestione()
        {
        }
        public UCDelegheGestione(DelegheVVM model)
        {
            InitializeComponent();

            this.model = model;

            this.DataContext = this.model;

        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // With CanContentScroll true the ScrollViewer scrolls by logical items instead of
            // pixels when its content supports it.
            scrollViewer1.CanContentScroll = true;
        }



        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiorna();


        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.Cancella();

        }

        private void btnNuovoutilizzo_Click(object sender, RoutedEventArgs e)
        {
            model.NuovoUtilizzo();

        }

        private void listaSezione_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {

            ListView myListView = sender as ListView;
            // Only a non-null selection goes on, but the as cast gives null for a row that is not
            // a Tributi, and that null still reaches CancellaUtilizzo.
            if (myListView.SelectedItem != null)
            {
                Deleghe.Model.Tributi tributo = myListView.SelectedItem as Deleghe.Model.Tributi;

                model.CancellaUtilizzo(tributo);

            }

        }



        private void TextBoxRicerca_LostFocus(object sender, RoutedEventArgs e)
        {
            // The two checks run independently. A value of the wrong length can raise both
            // messages. Neither check restores the value or keeps focus.
            if (!string.IsNullOrEmpty(model.ItemCorrente.Iban))
            {

                // The upper-cased value is written back before checking, so ControlloIban and the
                // bound field both see it.
                model.ItemCorrente.Iban = model.ItemCorrente.Iban.ToUpper();

                if (model.ItemCorrente.Iban.Length != 27)
                {
                    MessageBox.Show("Attenzione lunghezza iban errata!", Libreria.InfoGlobali.TitoloMessaggio,MessageBoxButton.OK,MessageBoxImage.Error);

                }

                if (!Libreria.Varie.ControlloIban(model.ItemCorrente.Iban))
                {
                    MessageBox.Show("Attenzione il codice iban risulta sbagliato!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                }


            }



        }

        private void btnbtnNuovotributo_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiTributo();
        }

        private void txtCommittente_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            string itemContent = txtCommittente.Text.ToString();

            // An empty box returns early and leaves SetInvalid as it was.
            if (String.IsNullOrEmpty(itemContent))
                return;

            if (!GestioneAnagrafica.Varie.CodiceFiscale.ControlloValidita(itemContent))
            {
                txtCommittente.SetInvalid = true;
                // Handling PreviewLostKeyboardFocus cancels the focus change, so focus stays in
                // the box until the text passes ControlloValidita or is cleared.
                e.Handled = true;
            }
            else
                txtCommittente.SetInvalid = false;

        }





    }
}
