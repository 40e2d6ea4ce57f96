using System.Windows;
using System.Windows.Controls;
using GestioneSospesi.DataAccess;
using GestioneSospesi.VVModel;
using Libreria;

namespace GestioneSospesi
{
	/// <summary>
	/// Logica di interazione per UCGestioneSospesiIncassi9.xaml
	/// </summary>
	public partial class UCGestioneSospesiIncassi9 : UserControl
	{
        private GestioneSospesiVVM model = null;
        /// <summary>
        /// Without InitializeComponent and a model, this instance has no controls and bridator buttons
        /// cannot work.
        /// </summary>
        public UCGestioneSospesiIncassi9()
        {
        }
        public UCGestioneSospesiIncassi9(GestioneSospesiVVM model)
		{
			this.InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Registers itself on the model as UCPS9 so the view-model can reach this control.
            model.UCPS9 = this;
		}

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.ChiudiPagina();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Focus starts on the starting date, the first input for creating batch receipts.
            txtDallaData.Focus();
        }

        private void btnCrea_Click(object sender, RoutedEventArgs e)
        {
            model.Incassi9();
        }
	}
}
