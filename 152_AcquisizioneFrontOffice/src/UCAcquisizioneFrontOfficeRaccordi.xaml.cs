/*
 * Lists raccordi on the shared view model and lets the user open or create one. The constructor
 * hands the model the FrameGestione frame and this control. Loading builds the button and raccordo
 * panels. A double-click or the new button routes to the model.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using AcquisizioneFrontOffice.Model;
using AcquisizioneFrontOffice.VVModel;
using Controlli;
using Libreria;

namespace AcquisizioneFrontOffice
{
	/// <summary>
	/// Interaction logic for UCAcquisizioneFrontOfficeRaccordi.xaml
	/// </summary>
	public partial class UCAcquisizioneFrontOfficeRaccordi : UserControl
	{
        AcquisizioneFrontOfficeVVM model = null;
        public UCAcquisizioneFrontOfficeRaccordi()
		{
		}
		public UCAcquisizioneFrontOfficeRaccordi(AcquisizioneFrontOfficeVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = model;
            model.FrameGestione = FrameGestione;
            model.UCAFOR = this;
        }

		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
            model.CreaPannelloDestro("Raccordi", this.StackBottoniRaccordi);
            model.CreaPannelloRaccordi("Raccordo", this.StackRaccordo);
            model.AltezzaPannello = this.Height;
		}

		private void btnEsci_Click(object sender, RoutedEventArgs e)
		{
            // Exit closes the whole page by its name through InfoGlobali, rather than through the
            // model as the other forms do.
            InfoGlobali.ChiudiPagina("AcquisizioneFrontOffice");
		}

		private void cmbStruttura_SelectionChanged(object sender, SelectionChangedEventArgs e)
		{
            model.CambioStrutturaRaccordi();
		}

		private void lstRaccordi_MouseDoubleClick(object sender, MouseButtonEventArgs e)
		{
            Raccordihotel r = new Raccordihotel();
            r = (Raccordihotel)lstRaccordi.SelectedItem;
            model.ModificaRaccordo(r);
        }

		private void btnNuovoRaccordo_Click(object sender, RoutedEventArgs e)
		{
            // A new raccordo starts only while the model's swButton flag is true; otherwise the
            // click does nothing.
            if (model.swButton)
                model.NuovoRaccordo();
        }
	}
}
