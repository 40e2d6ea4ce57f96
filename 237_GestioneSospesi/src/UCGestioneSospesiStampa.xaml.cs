/*
 * User control bound to a shared GestioneSospesiVVM. The constructor registers it on the model as
 * UCPS. Its buttons pass exit, left-click print and right-click print to ChiudiPagina, Stampa and
 * StampaDx on the model.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Controlli;
using Libreria;
using GestioneSospesi.VVModel;

namespace GestioneSospesi
{
    public partial class UCGestioneSospesiStampa : UserControl
    {
        private GestioneSospesiVVM model = null;

        public UCGestioneSospesiStampa()
        {
        }

        public UCGestioneSospesiStampa(GestioneSospesiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Back-reference that lets the model reach this control, set as soon as the control is
            // built.
            model.UCPS = this;

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.ChiudiPagina();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // On load the cursor starts in the from-date box.
            txtDallaData.Focus();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.Stampa();
        }

        /// <summary>
        /// A right mouse press on the print button calls StampaDx instead of the left-click Stampa.
        /// </summary>
        private void btnStampa_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.StampaDx();
        }
    }
}
