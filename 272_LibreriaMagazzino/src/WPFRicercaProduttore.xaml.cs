/*
 * Shows a caller-supplied collection of articles and lets the user pick one by double-click.
 * ShowDialog hides Window.ShowDialog and returns the picked Articoli, or null if the window closes
 * before any pick.
 */
using Controlli;
using Libreria;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace LibreriaMagazzino
{
    /// <summary>
    /// Logica di interazione per WPFRicercaProduttore.xaml
    /// </summary>
    public partial class WPFRicercaProduttore : Window
    {
        private ObservableCollection<Articoli> ListaArticoli;
        Articoli ArticoloSelezionato = null;
        public WPFRicercaProduttore(ObservableCollection<Articoli> listaarticoli)
        {
            InitializeComponent();
            this.DataContext = this;
            ListaArticoli = listaarticoli;
            // The caller's collection is bound directly, not copied, so the list reflects the same
            // instance the caller holds.
            listaArticoli.ItemsSource = ListaArticoli;
        }

        public Articoli ShowDialog()
        {
            base.ShowDialog();
            return ArticoloSelezionato;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }

        private void listArticoli_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A double-click that leaves no item selected is ignored and keeps the window open.
            if (listaArticoli.SelectedItem == null) return;
            ArticoloSelezionato = listaArticoli.SelectedItem as Articoli;
            Close();
        }
    }
}
