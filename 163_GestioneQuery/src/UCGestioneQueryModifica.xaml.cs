/*
 * Edits the current query: binds to GestioneQueryVVM, lets the user add or remove parameters of
 * QueryCorrente, and save, delete or leave.
 */
using Controlli;
using GestioneQuery.Model;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace GestioneQuery
{
    /// <summary>
    /// Logica di interazione per UCGestioneQueryModifica.xaml
    /// </summary>
    public partial class UCGestioneQueryModifica : UserControl
    {
        private VVModel.GestioneQueryVVM model = null;

        public UCGestioneQueryModifica()
        {
            InitializeComponent();
        }

        public UCGestioneQueryModifica(VVModel.GestioneQueryVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Goes back to the list without saving; changes already made to QueryCorrente stay in
            // memory.
            model.EsciPage();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaQuery();
        }

        private void listView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Double-clicking a parameter removes it from the query.
            if (listView.SelectedItem == null) return;

            Parametro p = listView.SelectedItem as Parametro;
            model.QueryCorrente.Parametri.Remove(p);

            // Parametri is a plain List, which sends no change notice, so the source is cleared
            // and set again to make the list redraw.
            listView.ItemsSource = null;
            listView.ItemsSource = model.QueryCorrente.Parametri;
        }

        private void btnParametro_Click(object sender, RoutedEventArgs e)
        {
            InputBox ib = new InputBox("Imposta il parametro", TipoTexbox.Stringa,50);
            ib.ShowDialog();

            // An empty value adds nothing; the duplicate check compares Descrizione exactly, so
            // "Anno" and "anno" both pass.
            if (!string.IsNullOrEmpty(ib.ValoreStringa))
            {
                if (model.QueryCorrente.Parametri.FirstOrDefault(x => x.Descrizione == ib.ValoreStringa) != null)
                {
                    MessageBox.Show("Parametro già presente!");
                    return;
                }

                model.QueryCorrente.Parametri.Add(new Parametro() { Descrizione = ib.ValoreStringa });
                listView.ItemsSource = null;
                listView.ItemsSource = model.QueryCorrente.Parametri;
            }
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaQuery();
        }
    }
}
