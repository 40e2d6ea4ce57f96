/*
 * Software panel on the shared AttivazioniVVM, working on the model's ClienteCorrente. When the
 * search combo or the year box loses focus, the model checks the customer and either loads its
 * data or sends focus to cmbLicuso. After a Yes confirmation, the Aggiorna button calls
 * AggiornaDatiCliente and then AggiornaDatiWebCliente, and reports completion.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Libreria;
using Attivazioni.VVModel;

namespace Attivazioni
{
	/// <summary>
	/// Interaction logic for UCAttivazioniSoftware.xaml
	/// </summary>

	public partial class UCAttivazioniSoftware : UserControl
	{
		AttivazioniVVM model = null;
		public UCAttivazioniSoftware()
		{

		}

		public UCAttivazioniSoftware(AttivazioniVVM model)
		{
			InitializeComponent();
			this.model = model;
			this.DataContext = this.model;
			model.PannelloAttivo = "Software";
			model.Azzeradati();
		}

		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
		}

		private void cmbSeriali_SelectionChanged(object sender, SelectionChangedEventArgs e)
		{
			txtSeriale.Text = cmbSeriali.SelectedValue;
		}

		private void btnAggiorna_Click(object sender, RoutedEventArgs e)
		{
			// No is the default button, so pressing Enter at the prompt cancels.
			if (MessageBox.Show("Aggiorno i dati?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
			// With no current customer the handler returns silently, even though the user has
			// already confirmed.
			if (model.ClienteCorrente == null) return;
			model.AggiornaDatiCliente();
			model.AggiornaDatiWebCliente();
			MessageBox.Show("Sincronizzazione dati completata", InfoGlobali.TitoloMessaggio);
		}

		private void ComboRicerca_LostFocus(object sender, RoutedEventArgs e)
		{
			if (model.ClienteCorrente != null)
			{
				if (!model.ControlloCliente())
					cmbLicuso.Focus();
				else
					model.GetDatiCliente();
			}
		}

		private void txtAnno_LostFocus(object sender, RoutedEventArgs e)
		{
			if (model.ClienteCorrente != null)
			{
				// This is the same check as in ComboRicerca_LostFocus, so leaving either field
				// checks the customer again.
				if (!model.ControlloCliente())
					cmbLicuso.Focus();
				else
					model.GetDatiCliente();
			}
		}
	}
}
