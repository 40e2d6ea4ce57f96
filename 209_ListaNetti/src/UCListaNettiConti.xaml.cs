/*
 * Code-behind for the accounts control. Picking a company IBAN rebuilds the visible list from the
 * full list: only entries whose IbanAzienda matches are kept, sorted by RagionprineVane. A
 * double-click sends one entry to CambiaIban and then refilters. File and print pass the visible
 * list for the selected account. Assigning accounts to the selected rows scrolls back near them if
 * rows left the list.
 */
using ListaNetti.DataAccess;
using ListaNetti.Model;
using ListaNetti.VVModel;
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Input;
using System.Windows.Controls;

namespace ListaNetti
{
    /// <summary>
    /// Interaction logic for UCListaNettiConti.xaml
    /// </summary>
    public partial class UCListaNettiConti : System.Windows.Controls.UserControl
    {
        private ListaNettiVVM model = null;
        public UCListaNettiConti()
        {
            InitializeComponent();
        }
        public UCListaNettiConti(ListaNettiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            // Picking the first IBAN fires ListaIban_SelectionChanged, which fills the first
            // filtered list. With no accounts, FirstOrDefault gives null and nothing is selected.
            ListaIban.SelectedItem = model.ListaIban.FirstOrDefault();
        }
        private void Esci_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            // Leaves through the navigation stack the page started.
            InfoPage.EsciPage(model.ListaUC);
        }

        private void ListaIban_SelectionChanged(object sender, System.Windows.Controls.SelectionChangedEventArgs e)
        {
            if (ListaIban.SelectedItem == null)
                return;
            model.ContoCorrente = ListaIban.SelectedItem as Conticorrenti;
            // A new collection is assigned each time, not filtered in place, so bindings to
            // ListaNetti see the replacement.
            model.ListaNetti = new System.Collections.ObjectModel.ObservableCollection<ListaNetti.Model.ListaNetti>(model.ListaNettiTotale.Where(x => x.IbanAzienda == model.ContoCorrente.Iban).OrderBy(o => o.RagionprineVane));
        }

        private void ListaNetti_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            if (ListaNetti.SelectedItem == null)
                return;
            // The list is refiltered after the call, so the view reflects any IBAN change
            // CambiaIban made to the entry.
            model.CambiaIban(ListaNetti.SelectedItem as ListaNetti.Model.ListaNetti);
            model.ContoCorrente = ListaIban.SelectedItem as Conticorrenti;
            model.ListaNetti = new System.Collections.ObjectModel.ObservableCollection<ListaNetti.Model.ListaNetti>(model.ListaNettiTotale.Where(x => x.IbanAzienda == model.ContoCorrente.Iban).OrderBy(o => o.RagionprineVane));
        }

        private void File_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            if (ListaIban.SelectedItem == null)
                return;
            // The account is stored on ListaNettiUC before the call so the model works with the
            // chosen IBAN.
            model.ListaNettiUC.Iban = ListaIban.SelectedItem as Conticorrenti;
            model.CreaFileListaNetti(model.ListaNetti, true);
        }

        private void Elenco_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            if (ListaIban.SelectedItem == null)
                return;
            model.ListaNettiUC.Iban = ListaIban.SelectedItem as Conticorrenti;
            model.StampaListaNetti(model.ListaNetti, true);
        }

        private void Resetta_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.ResettaConti();
        }

        private void AssegnaConto_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            if (ListaNetti.SelectedItems == null || ListaNetti.SelectedItems.Count == 0)
                return;
            // The count before the assignment shows afterwards whether any rows left the visible
            // list.
            int n = model.ListaNetti.Count();
            ListaNetti.Model.ListaNetti listaNetti = null;
            ObservableCollection<ListaNetti.Model.ListaNetti> nl = new ObservableCollection<ListaNetti.Model.ListaNetti>();
            foreach (object o in ListaNetti.SelectedItems)
                nl.Add((ListaNetti.Model.ListaNetti)o);

            // The anchor is the first item in SelectedItems, which need not be the top row.
            var selezionato = nl.FirstOrDefault();

            int index = model.ListaNetti.IndexOf(selezionato);
            // At index 0 there is no row above, so listaNetti stays null and no scroll happens.
            if (index != 0)
            {
                listaNetti = model.ListaNetti[index - 1];
            }
            model.AssociaConti(nl);
            // Rows left the list, so the view is scrolled to the row that was just above the first
            // selected one.
            if (model.ListaNetti.Count() != n)
            {
                if (listaNetti != null)
                {
                    ListaNetti.ScrollIntoView(listaNetti);
                    ListaNetti.UpdateLayout();
                }
            }
        }
    }
}
