using System.Windows;
using System.Windows.Controls;

namespace AnticipazioneTFRLorda
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        /// <summary>
        /// Created once per page and handed to the user control, so the control and this page share
        /// the same model instance.
        /// </summary>
        private AnticipazioneTFRLorda.VVModel.AnticipazioneTFRLordaVVM model = null;

        public Page1()
        {
            InitializeComponent();
            // The provider is built here and passed to the model, which makes all of bridator data
            // loading go through it.
            DataAccess.AnticipazioneTFRLordaProvider provider = new DataAccess.AnticipazioneTFRLordaProvider();
            model = new VVModel.AnticipazioneTFRLordaVVM(provider);
            UCAnticipazioneTFRLorda ucAnticipazioneTFRLorda = new UCAnticipazioneTFRLorda(model);

            // The control is added to the grid in code because the XAML only declares an empty
            // grid to hold it.
            zenrelorGrid1.Children.Add(ucAnticipazioneTFRLorda);
        }

    }
}
