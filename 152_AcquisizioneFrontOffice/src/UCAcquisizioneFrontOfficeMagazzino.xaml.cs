/*
 * Hosts the warehouse acquisition form on the shared view model. The constructor binds it and
 * registers it as UCAFOM. Loading builds the right-hand button panel. The handlers send exit,
 * structure, raccordo and path-picking events to the model.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using LibreriaContabilita.ViewModel;
using AcquisizioneFrontOffice.DataAccess;
using Libreria;
using Controlli;
using AcquisizioneFrontOffice.Model;
using AcquisizioneFrontOffice.VVModel;

namespace AcquisizioneFrontOffice
{
	/// <summary>
	/// Interaction logic for UCAcquisizioneFrontOfficeMagazzino.xaml
	/// </summary>
	public partial class UCAcquisizioneFrontOfficeMagazzino : UserControl
	{
        
        AcquisizioneFrontOfficeVVM model = null;
        public UCAcquisizioneFrontOfficeMagazzino()
		{
		}
		public UCAcquisizioneFrontOfficeMagazzino(AcquisizioneFrontOfficeVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = model;
            model.UCAFOM = this;
        }

		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
            // Runs after load so the button panel exists and this.Height has bridator final value.
            model.CreaPannelloDestro("Acquisizione Magazzino", this.StackBottoniMagazzino);
            model.AltezzaPannello = this.Height;
            // Puts the cursor in the passage-date box once the form is shown.
            this.txtDataPassaggio.Focus();
		}

		private void btnEsci_Click(object sender, RoutedEventArgs e)
		{
			model.ChiudiPage();
		}

		private void cmbStruttura_SelectionChanged(object sender, SelectionChangedEventArgs e)
		{
            model.CambioStrutturaRaccordi();
		}

        private void cmbRaccordo_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Every raccordo change resets the passage date to the day before today, overwriting
            // any date already entered.
            model.DataPassaggio = DateTime.Today.AddDays(-1);
        }

        private void txtpercorso_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A null swStessoDB counts as false, so the path picker opens unless the flag is
            // explicitly true.
            if (!model.RaccordoCorrente.swStessoDB.GetValueOrDefault())
                model.ScegliPercorso();
        }
    }
}
