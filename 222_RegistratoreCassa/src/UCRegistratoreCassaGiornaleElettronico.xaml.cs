using System.Windows;
using System.Windows.Controls;
using RegistratoreCassa.Model;
using RegistratoreCassa.VVModel;
using System.Windows.Input;

namespace RegistratoreCassa
{
	/// <summary>
	/// Interaction logic for UCRegistratoreCassaGiornaleElettronico.xaml
	/// </summary>
	public partial class UCRegistratoreCassaGiornaleElettronico : UserControl
	{

		private RegistratoreCassaVVM model = null;

		public UCRegistratoreCassaGiornaleElettronico()
		{
		}

		public UCRegistratoreCassaGiornaleElettronico(RegistratoreCassaVVM model)
		{
			this.InitializeComponent();
			this.model = model;
			this.DataContext = model;
			model.UCGE = this;
		}

		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
			// Only register types CUSRT and CWSRT get the PDF journal button; it is Hidden rather
			// than Collapsed, so the layout keeps bridator space.
			if (model.Stampantiruoli.RTTipo == "CUSRT" || model.Stampantiruoli.RTTipo == "CWSRT")
			{ btnPDF.Visibility = Visibility.Visible; }
			else { btnPDF.Visibility = Visibility.Hidden; }
				
		}

		private void btnEsci_Click(object sender, RoutedEventArgs e)
		{
			model.ChiudiPagina();
		}

		private void btnEsegui_Click(object sender, RoutedEventArgs e)
		{
			model.EseguiGiornale();
		}

		/// <summary>
		/// A right click on Esegui reads a receipt date from the register instead of printing the
		/// journal.
		/// </summary>
		private void btnEsegui_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
		{
			model.LeggiDataScontrinoHWSRT();
		}

		private void btnPDF_Click(object sender, RoutedEventArgs e)
		{
			model.StampaGiornaleElettronicoPDF();
		}
		
    }
}
