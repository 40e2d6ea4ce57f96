/*
 * Shows the causale view for the shared view model. Its XAML is bound to that model, and the
 * control has no handlers or state of its own.
 */
using System.Windows;
using System.Windows.Controls;

using AcquisizioneFrontOffice.VVModel;

namespace AcquisizioneFrontOffice
{
	/// <summary>
	/// Interaction logic for UCAcquisizioneFrontOfficeCausale.xaml
	/// </summary>
	public partial class UCAcquisizioneFrontOfficeCausale : UserControl
	{
        AcquisizioneFrontOfficeVVM model = null;
        public UCAcquisizioneFrontOfficeCausale(AcquisizioneFrontOfficeVVM model)
		{
			this.InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
		}

	}
}
