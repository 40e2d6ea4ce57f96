/*
 * Hosts the accounting acquisition form on the shared view model. The constructor binds the
 * control and registers it on the model. Loading builds the right-hand button panel and passes the
 * control's height to the model. The other handlers forward exit, structure, raccordo and
 * path-picking events to the model.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using LibreriaContabilita.ViewModel;
using AcquisizioneFrontOffice.DataAccess;
using Libreria;
using Controlli;
using AcquisizioneFrontOffice.VVModel;
using AcquisizioneFrontOffice.Model;

namespace AcquisizioneFrontOffice
{
	/// <summary>
	/// Interaction logic for UCAcquisizioneFrontOfficeContabilita.xaml
	/// </summary>
	public partial class UCAcquisizioneFrontOfficeContabilita : UserControl
	{
        
        AcquisizioneFrontOfficeVVM model = null;
        public UCAcquisizioneFrontOfficeContabilita()
		{
		}
		public UCAcquisizioneFrontOfficeContabilita(AcquisizioneFrontOfficeVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Registers this control on the model so the model can reach bridator named elements.
            model.UCAFOC = this;
        }

		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
            model.CreaPannelloDestro("Acquisizione Contabilità", this.StackBottoniContabilita);
            model.AltezzaPannello = this.Height;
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
            // Any change of raccordo resets the passage date to the day before today, replacing
            // whatever date the user had entered.
            model.DataPassaggio = DateTime.Today.AddDays(-1);
        }

        private void txtpercorso_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // GetValueOrDefault turns a null swStessoDB into false. So the path picker opens when
            // the flag is false or unset, and stays closed only when it is true.
            if (!model.RaccordoCorrente.swStessoDB.GetValueOrDefault())
                model.ScegliPercorso();
        }

    }    
}
