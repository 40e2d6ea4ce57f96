/*
 * Code-behind for a WPF user control that binds to a BilancioCEEVVM and forwards its New, Update
 * and Delete buttons and its list double-click to that model's prospetto methods. On load it hides
 * four elements reached through model.UCBLNI. Scrolling the list sideways moves the header with
 * it.
 */
using BilancioCEE.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace BilancioCEE
{
    /// <summary>
    /// Logica di interazione per UCBilancioCEEProspettoNi040.xaml
    /// </summary>
    public partial class UCBilancioCEEProspettoNi040 : UserControl
    {
        /// <summary>
        /// Set only by the constructor that takes a model, and every handler below dereferences it,
        /// so the control has to be built through that constructor.
        /// </summary>
        BilancioCEEVVM model = null;

        public UCBilancioCEEProspettoNi040()
        {
        }

        public UCBilancioCEEProspettoNi040(BilancioCEEVVM model)
        {
            InitializeComponent();

            this.model = model;
            DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.UCBLNI.lblQuadratura.Visibility = Visibility.Hidden;
            model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Hidden;
            model.UCBLNI.txtBilancio.Visibility = Visibility.Hidden;
            model.UCBLNI.txtValoreNota.Visibility = Visibility.Hidden;
        }

        /// <summary>
        /// Only horizontal movement is mirrored. The list's offset is copied to scrIntesta so the
        /// header columns stay lined up with the rows.
        /// </summary>
        private void scrLista_ScrollChanged(object sender, ScrollChangedEventArgs e)
        {
            if (e.HorizontalChange != 0)
                scrIntesta.ScrollToHorizontalOffset(scrLista.HorizontalOffset);
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.NuovoProspetto();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaProspetto();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaProspetto();
        }

        private void lstProspetto_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // The selected row is cast to Model.Ceebilancionivalori. When nothing is selected the
            // cast yields null, and that null is passed on to ModificaProspetto.
            model.ModificaProspetto((Model.Ceebilancionivalori)lstProspetto.SelectedItem);
        }
    }
}
