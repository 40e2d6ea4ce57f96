using System.Windows;
using System.Windows.Controls;

using AnagraficaCespiti.VVModel;
using AnagraficaCespiti.Model;
using AnagraficaCespiti;
using AnagraficaCespiti.DataAccess;
using AnagraficaCespiti;
using ControlliWPF = Controlli;
namespace AnagraficaCespiti
{
	/// <summary>
	/// Interaction logic for UCAnagraficaCespitiMovimentiACNCVE.xaml
	/// </summary>

	public partial class UCAnagraficaCespitiMovimentiACNCVE : UserControl
	{
        AnagraficaCespitiVVM model = null;

        public UCAnagraficaCespitiMovimentiACNCVE()
        { }
		public UCAnagraficaCespitiMovimentiACNCVE(AnagraficaCespitiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            // The view model keeps this control as UCACAC so it can reach bridator fields.
            model.UCACAC = this;
        }
	}
}
