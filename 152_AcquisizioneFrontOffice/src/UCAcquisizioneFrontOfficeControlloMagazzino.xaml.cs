/*
 * Hosts the warehouse sectional check form on the shared view model. The constructor binds it and
 * registers it as UCAFOCM. Loading builds the right-hand button panel and puts focus in the
 * start-date box. Exit and structure changes are forwarded to the model.
 */
using System.Windows;
using System.Windows.Controls;
using LibreriaContabilita.ViewModel;
using AcquisizioneFrontOffice.DataAccess;
using Libreria;
using Controlli;
using AcquisizioneFrontOffice.Model;
using AcquisizioneFrontOffice.VVModel;

namespace AcquisizioneFrontOffice
{
	public partial class UCAcquisizioneFrontOfficeControlloMagazzino : UserControl
	{
        
        AcquisizioneFrontOfficeVVM model = null;
        public UCAcquisizioneFrontOfficeControlloMagazzino()
		{
		}
		public UCAcquisizioneFrontOfficeControlloMagazzino(AcquisizioneFrontOfficeVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Registering the instance lets the model reach this control's named elements, as the
            // other forms do.
            model.UCAFOCM = this;
        }

		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
            model.CreaPannelloDestro("Ctr sezionale Magazzino", this.StackBottoniMagazzino);
            model.AltezzaPannello = this.Height;
            this.txtDalladata.Focus();
		}

		private void btnEsci_Click(object sender, RoutedEventArgs e)
		{
			model.ChiudiPage();
		}

		private void cmbStruttura_SelectionChanged(object sender, SelectionChangedEventArgs e)
		{
            model.CambioStrutturaRaccordi();
		}

    }    
}
