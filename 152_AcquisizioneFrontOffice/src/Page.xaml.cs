using AcquisizioneFrontOffice.DataAccess;
using AcquisizioneFrontOffice.Model;
using AcquisizioneFrontOffice.VVModel;
using Controlli;
using Libreria;
using Microsoft.EntityFrameworkCore;
using System.Windows;
using System.Windows.Controls;

namespace AcquisizioneFrontOffice
{
    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : System.Windows.Controls.Page
    {
        AcquisizioneFrontOfficeVVM model = null;
        
        /// <summary>
        /// Builds the provider and view model for this page, then hands the grid to UCIniziale so
        /// the model can place bridator first control in it.
        /// </summary>
        public Page1()
        {
            InitializeComponent();
            AcquisizioneFrontOfficeProvider provider = new AcquisizioneFrontOfficeProvider();
            model = new AcquisizioneFrontOfficeVVM(provider);
            // Must run after InitializeComponent, since zenrelorGrid1 is null until the XAML is loaded.
            model.UCIniziale(zenrelorGrid1);
        }

    }
}
