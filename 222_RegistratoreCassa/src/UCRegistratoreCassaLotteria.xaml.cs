/*
 * Code-behind for the lottery screen. Each button calls one lottery method on the shared
 * RegistratoreCassaVVM: LotteriaAccettati, LotteriaSospesi, LotteriaNonAccettati or
 * LotteriaForzaInvio. The exit button closes the page through ChiudiPagina. The control keeps no
 * state beyond its model reference.
 */
using System.Windows;
using System.Windows.Controls;
using RegistratoreCassa.Model;
using RegistratoreCassa.VVModel;

namespace RegistratoreCassa
{
    /// <summary>
    /// Interaction logic for UCRegistratoreCassaLotteria.xaml
    /// </summary>
    public partial class UCRegistratoreCassaLotteria : UserControl
    {

        private RegistratoreCassaVVM model = null;

        public UCRegistratoreCassaLotteria()
        {
        }

        /// <summary>
        /// Sets the model as DataContext so the XAML bindings read it, and stores this control in
        /// model.UCLT.
        /// </summary>
        public UCRegistratoreCassaLotteria(RegistratoreCassaVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = model;
            model.UCLT = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.ChiudiPagina();
        }

        /// <summary>
        /// These handlers lack the _Click suffix, so the XAML refers to them by these exact names.
        /// Renaming one breaks that wiring.
        /// </summary>
        private void btnAccettati(object sender, RoutedEventArgs e)
        {
            model.LotteriaAccettati();
        }

        private void btnSospesi(object sender, RoutedEventArgs e)
        {
            model.LotteriaSospesi();
        }

        private void btnNonAccettati(object sender, RoutedEventArgs e)
        {
            model.LotteriaNonAccettati();
        }

        private void btnForza(object sender, RoutedEventArgs e)
        {
            model.LotteriaForzaInvio();
        }
    }
}
