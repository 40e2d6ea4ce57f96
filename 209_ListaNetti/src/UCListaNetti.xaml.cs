/*
 * Code-behind for the list control, which shares the page's view model as its binding source. The
 * accounts button hands off to the model. A change of print type decides two things: whether the
 * date range fields are visible and whether the mark-paid checkbox can be used.
 */
using ListaNetti.DataAccess;
using ListaNetti.Model;
using ListaNetti.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace ListaNetti
{
    /// <summary>
    /// Interaction logic for UCListaNetti.xaml
    /// </summary>
    public partial class UCListaNetti : System.Windows.Controls.UserControl
    {
        private ListaNettiVVM model = null;
        /// <summary>
        /// Only builds the XAML and leaves model null, so the handlers below need the constructor
        /// that takes a model.
        /// </summary>
        public UCListaNetti()
        {
            InitializeComponent();
        }
        public UCListaNetti(ListaNettiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }
        private void GestioneConti_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.GestioneConti();
        }

        private void comboBox2_SelectionChanged(object sender, System.Windows.Controls.SelectionChangedEventArgs e)
        {
            // With no print type selected, the fields and checkbox keep their current state.
            if (model.ListaNettiUC.TipoStampa == null)
                return;

            // Ids 3 and 4 show the start and end date fields. Any other id collapses them, so they
            // take no layout space. For example, id 4 shows the dates but disables marking paid,
            // and id 2 hides the dates but enables it.
            if (model.ListaNettiUC.TipoStampa.Id == 3 || model.ListaNettiUC.TipoStampa.Id == 4)
            {
                lblDataInizio.Visibility = Visibility.Visible;
                txtDataInizio.Visibility = Visibility.Visible;
                lblDataFine.Visibility = Visibility.Visible;
                txtDataFine.Visibility = Visibility.Visible;
            }
            else
            {
                lblDataInizio.Visibility = Visibility.Collapsed;
                txtDataInizio.Visibility = Visibility.Collapsed;
                lblDataFine.Visibility = Visibility.Collapsed;
                txtDataFine.Visibility = Visibility.Collapsed;
            }

            // Marking as paid is enabled only for ids 2, 3 and 6. Id 3 is the only one that both
            // shows dates and enables the checkbox.
            if (model.ListaNettiUC.TipoStampa.Id == 2 || model.ListaNettiUC.TipoStampa.Id == 3 || model.ListaNettiUC.TipoStampa.Id == 6)
                cbMarcapagati.IsEnabled = true;
            else
                cbMarcapagati.IsEnabled = false;
        }
    }
}
