/*
 * Code-behind for the control that shows the table. It uses the view model it is given as the
 * binding source and forwards button clicks to it. Before a lookup, it checks that the family
 * counts are consistent.
 */
using System.Windows;
using System.Windows.Controls;
using TabelleAnf.VVModel;

namespace TabelleAnf
{
    /// <summary>
    /// Logica di interazione per UCTabelleAnf.xaml
    /// </summary>
    public partial class UCTabelleAnf : UserControl
    {

        private TabellaAnfVVM model = null;
        public UCTabelleAnf(TabellaAnfVVM model)
        {
            InitializeComponent();

            this.model = model;

            DataContext = model;

            // The spreadsheet import button is made visible only in debug mode.
            if (Libreria.InfoGlobali.ModalitaDebug)
                btncarica.Visibility = Visibility.Visible;
        }
        private void VisualizzaDati(object sender, RoutedEventArgs e)
        {
            // The number of parents must be 1 or 2. Disabled children cannot outnumber children,
            // and the disabled-others flag needs at least one other member.
            if (model.NumeroGenitori == 0 || model.NumeroGenitori > 2)
            {
                MessageBox.Show("Numero genitori incongruente", Libreria.InfoGlobali.TitoloMessaggio);
                return;
            }

            if (model.FigliInabili > model.NumeroFigli)
            {
                MessageBox.Show("Numero figli inabili incongruente", Libreria.InfoGlobali.TitoloMessaggio);
                return;
            }
            if (model.AltriInabili && model.NumeroAltri == 0)
            {
                MessageBox.Show("Dai altri componenti il nucleo familiare incongruenti", Libreria.InfoGlobali.TitoloMessaggio);
                return;
            }
            model.CaricaDati();
        }

        private void CalcolaAltro(object sender, RoutedEventArgs e)
        {
            // A component count of 0 clears the extra values instead of asking the provider to
            // recalculate them.
            if (model.ComponenteAltro == 0)
                model.AzzeraAltro();
            else
                model.CalcolaAltro();
        }

        private void CambiaComponenti(object sender, TextChangedEventArgs e)
        {
            // If TryParse fails, it sets componenti to 0, so empty or non-numeric text resets
            // ComponenteAltro to 0.
            int.TryParse(((TextBox)sender).Text, out int componenti);
            model.ComponenteAltro = componenti;
        }

        private void Esci(object sender, RoutedEventArgs e)
        {
            model.EsciPage();
        }

        private void CaricaDati(object sender, RoutedEventArgs e)
        {
            model.CaricaDatiXls();
        }
    }
}
