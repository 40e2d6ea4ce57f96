/*
 * Binds the causale ID view to the shared view model and registers itself on the model as
 * UCAFORRDIC, so the model can reach it.
 */
using System.Windows;
using System.Windows.Controls;
using AcquisizioneFrontOffice.VVModel;
using Controlli;

namespace AcquisizioneFrontOffice
{
	public partial class UCAcquisizioneFrontOfficeIdCausale : UserControl
	{
		AcquisizioneFrontOfficeVVM model = null;
        public UCAcquisizioneFrontOfficeIdCausale(AcquisizioneFrontOfficeVVM model)
		{
			this.InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            model.UCAFORRDIC = this;
        }

	}
}
