/*
 * Provides the handicap leave view bound to the shared view model, where a selection change
 * updates the focus, the button runs the event calculation, and a fiscal code for the family
 * member can be chosen.
 */
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using CalcoloCedolini.VVModel;

namespace CalcoloCedolini
{
    /// <summary>
    /// Logica di interazione per UCCalcoloCedoliniPermessoHandicap.xaml
    /// </summary>
    public partial class UCCalcoloCedoliniPermessoHandicap : UserControl
    {
        CalcoloCedoliniVVM model;

        public UCCalcoloCedoliniPermessoHandicap(CalcoloCedoliniVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void Calcola_Click(object sender, RoutedEventArgs e)
        {
            model.CalcolaEvento();
        }

        private void comboBox1_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.AttivaFocusPermessoHandicap();
        }

        /// <summary>
        /// Fills the current event's family member fiscal code from the list the model returns.
        /// </summary>
        private void SelezionaCoficeFiscale(object sender, RoutedEventArgs e)
        {
            var lista = model.GetCodiciFiscaliFamiliari(null, true);
            // An empty list leaves the current code as it is.
            if (lista.Count == 0)
                return;
            // A single code is used directly; two or more open WPFSelezioneCFFamiliare, and
            // whatever its ShowDialog returns is stored.
            if (lista.Count == 1)
                model.EventoCorrente.CodiceFiscaleFamiliare = lista.First();
            else
            {
                var finestra = new WPFSelezioneCFFamiliare(lista);
                model.EventoCorrente.CodiceFiscaleFamiliare = finestra.ShowDialog();
            }
        }
    }
}
