/*
 * Maintains the list of acconto text templates through the shared view model, which is also the
 * DataContext. The buttons hand off to AggiornaTestoAcconto, CancellaTestoAcconto,
 * AggiungiTestoAcconto and EsciPageAccontiGestione. Double-clicking a list row passes that
 * TestiAcconti item to ModificaTestoAcconto for editing.
 */
#region Using Directives

using System.CodeDom.Compiler;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;


#endregion Using Directives

namespace Prenotazioni
{
    #region Using Directives


    #endregion Using Directives

    /// <summary>
    /// Logica di interazione per UCPrenotazioniAccontiGestioneTesti.xaml
    /// </summary>
    public partial class UCPrenotazioniAccontiGestioneTesti
    {
        /// <summary>
        /// Same view model instance as the DataContext; all actions go through it.
        /// </summary>
        private VVModel.PrenotazioniVVM model;

        public UCPrenotazioniAccontiGestioneTesti(VVModel.PrenotazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaTestoAcconto();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageAccontiGestione();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaTestoAcconto();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiTestoAcconto();
            // After the model creates the new text, focus goes to the title field so typing can
            // start there.
            txtTitolo.Focus();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A double-click with no row selected, such as on empty list space, does nothing.
            if (listView1.SelectedItem == null) return;

            Prenotazioni.Model.TestiAcconti testoAcc = listView1.SelectedItem as Prenotazioni.Model.TestiAcconti;

            model.ModificaTestoAcconto(testoAcc);
            // Editing an existing text usually means changing bridator body, so focus goes to the body
            // field.
            txtTesto.Focus();
        }
    }
}
