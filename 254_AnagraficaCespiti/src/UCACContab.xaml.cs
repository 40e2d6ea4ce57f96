/*
 * Hosts the accounting-posting screen: the year box sets the registration date, and the post,
 * unlock and exit buttons forward to the shared AnagraficaCespitiVVM.
 */
using System;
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
	/// Interaction logic for UCAnagraficaCespitiContab.xaml
	/// </summary>

	public partial class UCAnagraficaCespitiContab : UserControl
	{
        AnagraficaCespitiVVM model = null;

        public UCAnagraficaCespitiContab()
        { }
		public UCAnagraficaCespitiContab(AnagraficaCespitiVVM model)
		{
			this.InitializeComponent();
			this.model = model;
			DataContext = this.model;
		}

		/// <summary>
		/// Unlike the calculation screens, this one leaves the shared panel enabled and only sets
		/// focus.
		/// </summary>
		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
            txtAnnoContabilita.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestioneStampa();
        }

        /// <summary>
        /// Whenever the year box loses focus, the registration date becomes December 31 of
        /// EsercizioContab, so year N gives the last day of N; a year outside 1 to 9999 makes the
        /// DateTime constructor throw.
        /// </summary>
        private void txtAnnoRegistro_LostKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            model.DataRegistrazione = new DateTime(model.EsercizioContab, 12, 31);
        }

        private void btnContabilizza_Click(object sender, RoutedEventArgs e)
        {
            model.ContabilizzazioneCespiti();
        }

        private void btnSblocco_Click(object sender, RoutedEventArgs e)
        {
            // The unlock button always passes true.
            model.SbloccoContabilizzazione(true);
        }


	}
}
