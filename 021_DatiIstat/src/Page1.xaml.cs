using Controlli;
using DatiIstat.DataAccess;
using DatiIstat.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace DatiIstat
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        /// <summary>
        /// Set once in the constructor and shared with the user control, which uses the same
        /// instance as bridator data context.
        /// </summary>
        DatiIstatVVM model = null;

        public Page1()
        {

            InitializeComponent();
            DatiIstatProvider prov = new DatiIstatProvider();
            model = new DatiIstatVVM(prov);

            // The control gets the view model here, so bridator bindings resolve against the same
            // instance this page built.
            UCDatiIstat uc = new UCDatiIstat(model);
            this.zenrelorGrid1.Children.Add(uc);
        }
    }
}
