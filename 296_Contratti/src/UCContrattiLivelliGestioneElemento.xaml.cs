/*
 * Code-behind for one element of a level's minimums, on the shared ContrattiVVM. The constructor
 * finds the ListaColonneMinimi entry whose IdElemento equals the model's ElementoId. It disables
 * the province combo when that column's swProvincia flag is off, and the company control when
 * swAzienda is off. Update, delete and exit forward to the model, and the start date must fall on
 * the first day of a month.
 */
using Contratti.Model;
using Contratti.VVModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using static Libreria.InfoGlobali;
namespace Contratti
{
    /// <summary>
    /// Logica di interazione per UCContrattiLivelliGestioneElemento.xaml
    /// </summary>
    public partial class UCContrattiLivelliGestioneElemento : UserControl
    {
        ContrattiVVM model = null;
        public UCContrattiLivelliGestioneElemento()
        {
        }
        public UCContrattiLivelliGestioneElemento(ContrattiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            // ElementoId must be set before construction, because First throws
            // InvalidOperationException when no column matches it.
            if (!this.model.ListaColonneMinimi.First(x => x.IdElemento == this.model.ElementoId).swProvincia) cmbProvincia.IsEnabled = false;
            if (!this.model.ListaColonneMinimi.First(x => x.IdElemento == this.model.ElementoId).swAzienda) crAziende.IsEnabled = false;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageElemento();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaElemento();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaElemento();
        }

        private void txtDecorrenza_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // The check reads the model's DecorrenzaElemento: 15 March fails and shows the
            // message, while 1 March passes.
            if (model.DecorrenzaElemento.Day != 1)
            {
                MessageBox.Show("Indicare sempre il giorno 1 del mese", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                // Handling the preview event cancels the focus change, so focus stays in the date
                // box until a first day is given.
                e.Handled = true;
            }
        }
    }
}
