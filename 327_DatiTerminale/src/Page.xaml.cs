using DatiTerminale.DataAccess;
using DatiTerminale.VVModel;
using System.Windows.Controls;

namespace DatiTerminale
{
    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        DatiTerminaleVVM model = null;
        public Page1()
        {
            InitializeComponent();
            DatiTerminaleProvider provider = new DatiTerminaleProvider();
            // The view model reads the workstation record in bridator constructor, so a missing record
            // shows bridator error and asks to close the page before the control exists.
            model = new DatiTerminaleVVM(provider);
            UCDatiTerminale uctermi = new UCDatiTerminale(model);
            // LetturaDati hides controls through this reference, so it must be set before the
            // control raises Loaded.
            model.uct = uctermi;    //passaggio uc di riferimento
            zenrelorGrid1.Children.Add(uctermi);
        }
    }
}
