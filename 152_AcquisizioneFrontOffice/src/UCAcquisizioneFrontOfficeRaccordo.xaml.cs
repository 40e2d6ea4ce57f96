/*
 * Edits one raccordo on the shared view model, registered as UCAFORR. It forwards the database
 * checkbox state and combo focus loss to the model.
 */
using System.Windows;
using System.Windows.Controls;
using AcquisizioneFrontOffice.VVModel;
using Controlli;

namespace AcquisizioneFrontOffice
{
	/// <summary>
	/// Interaction logic for UCAcquisizioneFrontOfficeRaccordo.xaml
	/// </summary>
	public partial class UCAcquisizioneFrontOfficeRaccordo : UserControl
	{
        public UCAcquisizioneFrontOfficeRaccordo(AcquisizioneFrontOfficeVVM model)
		{
			this.InitializeComponent();
            this.model = model;
            this.DataContext = model;
            model.UCAFORR = this;
        }
        AcquisizioneFrontOfficeVVM model = null;
        /// <summary>
        /// Checking cbxDb calls UCCommessa(true) and unchecking calls UCCommessa(false), so the
        /// model follows the box state.
        /// </summary>
        private void cbxDb_Checked(object sender, RoutedEventArgs e)
        {
            model.UCCommessa(true);
        }

        private void cbxDb_Unchecked(object sender, RoutedEventArgs e)
        {
            model.UCCommessa(false);
        }

        /// <summary>
        /// Leaving any combo wired to this handler calls UCTS on the model.
        /// </summary>
        private void ComboBox_LostFocus(object sender, RoutedEventArgs e)
        {
            model.UCTS();
        }
    }
}
