/*
 * Binds the sottoconti ID view to the shared view model. The control holds no logic or state
 * beyond the model reference it uses as DataContext.
 */
using System.Windows;
using System.Windows.Controls;
using AcquisizioneFrontOffice.VVModel;
using Controlli;

namespace AcquisizioneFrontOffice
{
	/// <summary>
	/// Interaction logic for UCAcquisizioneFrontOfficeIdSottoconti.xaml
	/// </summary>
	public partial class UCAcquisizioneFrontOfficeIdSottoconti : UserControl
	{
        AcquisizioneFrontOfficeVVM model = null;
        public UCAcquisizioneFrontOfficeIdSottoconti(AcquisizioneFrontOfficeVVM model)
		{
			this.InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }
	}
}
