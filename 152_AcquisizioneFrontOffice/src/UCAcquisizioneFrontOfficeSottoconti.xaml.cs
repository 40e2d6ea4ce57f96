/*
 * Builds its XAML and sets the given AcquisizioneFrontOfficeVVM as DataContext, so every binding
 * reads from that shared view model. The code-behind adds no other logic.
 */
using AcquisizioneFrontOffice.VVModel;
using System.Windows.Controls;

namespace AcquisizioneFrontOffice
{
    /// <summary>
    /// Logica di interazione per UCAcquisizioneFrontOfficeSottoconti.xaml
    /// </summary>
    public partial class UCAcquisizioneFrontOfficeSottoconti : UserControl
    {
        AcquisizioneFrontOfficeVVM model = null;
        public UCAcquisizioneFrontOfficeSottoconti(AcquisizioneFrontOfficeVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }
    }
}
