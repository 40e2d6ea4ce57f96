/*
 * Lets the user pick pay items (Vocipaga), either by typing a code or by selecting rows in a list.
 * The handlers fill vociselezionate and close the window, and ShowDialog returns that collection
 * once the modal loop ends. Callers must use this ShowDialog, not the base one, to get the
 * selection. A null result means the user cancelled or closed the window without choosing.
 */
using Contratti.VVModel;
using Controlli;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Input;
using Contratti.Model;
using System.Collections.ObjectModel;

namespace Contratti
{
    public partial class WPFRicercaVoci : Window
    {
        readonly ContrattiVVM model;
        /// <summary>
        /// Stays null until a handler fills it.
        /// </summary>
        ObservableCollection<Vocipaga> vociselezionate = null;
        public WPFRicercaVoci(ContrattiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            // Clears any code left over from an earlier search, so OK uses the list selection
            // unless a new code is typed.
            this.model.CodiceVoceSelezione = null;
        }

        public ObservableCollection<Vocipaga> ShowDialog()
        {
            base.ShowDialog();
            return vociselezionate;
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView1.SelectedItem == null) return;
            vociselezionate = new ObservableCollection<Vocipaga>();
            vociselezionate.Add((Vocipaga)listView1.SelectedItem);            
            Close();
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            vociselezionate = new ObservableCollection<Vocipaga>();
            if (model.CodiceVoceSelezione != null)
            {
                // A typed code comes first. If the model finds no matching item, the handler
                // returns and the window stays open.
                var x = model.CercaCodiceSelezione();
                if (x == null) return;
                vociselezionate.Add(x);
                Close();
            }
            if (listView1.SelectedItems.Count == 0) return;            
            // Every selected row is cast and copied into a new collection that is handed back to
            // the caller.
            IEnumerable<Vocipaga> selezionati = listView1.SelectedItems.Cast<Vocipaga>();
            vociselezionate = new ObservableCollection<Vocipaga>(selezionati);
            Close();
        }

        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
        {
            // Cancelling resets the result to null and discards any earlier choice.
            vociselezionate = null;
            Close();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // Focus starts on the code box so the user can type a code at once.
            txtCodiceDiretto.Focus();
        }
    }
}
