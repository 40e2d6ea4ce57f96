/*
 * Code-behind for the utilizzo view, bound to the shared NumerazioniVVM. Each button forwards to
 * the model method for exiting, updating, deleting or creating an utilizzo, and double-clicking a
 * row sends it to ModificaUtilizzo.
 */
using Numerazioni.Model;
using Numerazioni.VVModel;
using System.Windows;
using System.Windows.Input;

namespace Numerazioni
{
    /// <summary>
    /// Logica di interazione per UCNumerazioniGestioneUtilizzo.xaml
    /// </summary>
    public partial class UCNumerazioniGestioneUtilizzo : System.Windows.Controls.UserControl
    {
        private NumerazioniVVM model = null;
        #region Costruttori
        public UCNumerazioniGestioneUtilizzo()
        {
            
        }
        public UCNumerazioniGestioneUtilizzo(NumerazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }
        #endregion


        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestioneUtilizzo();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaUtilizzo();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaUtilizzo();
        }

        private void Nuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Nuovoutilizzo();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // The null check ignores double-clicks with no selection, but an item of another type
            // would still reach ModificaUtilizzo as null through the as cast.
            if (listView1.SelectedItem != null) model.ModificaUtilizzo(listView1.SelectedItem as Numerazioni.Model.Numerazioni);
        }
    }
}
