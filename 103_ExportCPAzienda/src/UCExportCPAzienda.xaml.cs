/*
 * Code-behind for the export control: it binds to the view model, lets a header checkbox tick or
 * untick every company, and sends the export and close buttons to the view model.
 */
using ExportCPAzienda.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace ExportCPAzienda
{
    /// <summary>
    /// Interaction logic for UCExportCPAzienda.xaml
    /// </summary>
    public partial class UCExportCPAzienda : UserControl
    {
		ExportCPAziendaVVM model = null;
		public UCExportCPAzienda()
		{
		}
		public UCExportCPAzienda(ExportCPAziendaVVM model)
		{
			InitializeComponent();
			this.model = model;
			this.DataContext = model;
			// Gives the view model a handle on this control so Esporta can write progress text
			// into lblPassaggi.
			model.UCCP = this;
		}

		private void chkSeleziona_Click(object sender, RoutedEventArgs e)
		{
			// Copies the header checkbox state onto each loaded company, so Esporta then exports
			// all of them or none.
			foreach (Model.Aziende x in model.ListaAziende)
				x.Selezione = chkSeleziona.IsChecked.Value;
		}

		private void Esporta_Click(object sender, RoutedEventArgs e)
		{
			model.Esporta(listView1);
		}

		private void Esci_Click(object sender, RoutedEventArgs e)
		{
			model.Chiudi();
		}
	}
}
