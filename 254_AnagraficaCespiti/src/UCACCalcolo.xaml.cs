/*
 * Hosts the depreciation-calculation screen; each button forwards to a method on the shared
 * AnagraficaCespitiVVM, which holds all data through DataContext binding.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

using AnagraficaCespiti.VVModel;
using AnagraficaCespiti.Model;
using AnagraficaCespiti;
using AnagraficaCespiti.DataAccess;
using AnagraficaCespiti;

namespace AnagraficaCespiti
{
	/// <summary>
	/// Interaction logic for UCAnagraficaCespitiCalcolo.xaml
	/// </summary>

	public partial class UCAnagraficaCespitiCalcolo : UserControl
	{
        AnagraficaCespitiVVM model = null;

        /// <summary>
        /// Leaves model null and skips InitializeComponent; only the overload taking a model builds
        /// the XAML and binds it.
        /// </summary>
        public UCAnagraficaCespitiCalcolo()
        { }

		public UCAnagraficaCespitiCalcolo(AnagraficaCespitiVVM model)
		{
			this.InitializeComponent();
			this.model = model;
            DataContext = this.model;
		}

		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
			// The shared button panel stays disabled while this screen is open.
			this.model.Pannello.IsEnabled = false;
            txtAnnoCalcolo.Focus();
		}

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestioneStampa();
        }

        private void btnCalcolo_Click(object sender, RoutedEventArgs e)
        {
            model.CalcoloQuote();
        }

        /// <summary>
        /// A right click on the calculate button runs CalcoloQuotedx instead of the CalcoloQuote
        /// run by a normal click.
        /// </summary>
        private void btnCalcolo_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.CalcoloQuotedx();
        }

        private void btnCalcoloModifica_Click(object sender, RoutedEventArgs e)
        {
            model.ModificaCalcolo();
        }


	}
}
