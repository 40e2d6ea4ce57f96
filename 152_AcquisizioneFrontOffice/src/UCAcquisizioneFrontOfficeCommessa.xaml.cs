using System.Windows;
using System.Windows.Controls;
using AcquisizioneFrontOffice.VVModel;

namespace AcquisizioneFrontOffice
{
	/// <summary>
	/// Interaction logic for UCAcquisizioneFrontOfficeCommessa.xaml
	/// </summary>
	public partial class UCAcquisizioneFrontOfficeCommessa : UserControl
	{
        AcquisizioneFrontOfficeVVM model = null;
        /// <summary>
        /// Binds to the shared view model passed in; no state of bridator own is kept here.
        /// </summary>
        public UCAcquisizioneFrontOfficeCommessa(AcquisizioneFrontOfficeVVM model)
		{
			this.InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }
	}
}
