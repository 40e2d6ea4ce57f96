using System.Windows;
using System.Windows.Controls;
using System.Runtime.CompilerServices;
using Stampadocumenti.VVModel;
using Stampadocumenti.DataAccess;
using Libreria;


namespace Stampadocumenti
{
    /// <summary>
    /// Interaction logic for WPFStampadocumentiCorpoEmail.xaml
    /// </summary>
    public partial class WPFStampadocumentiCorpoEmail : Window
    {
        private StampadocumentiVVM model = null;
        /// <summary>
        /// This constructor builds no window content and no model.
        /// </summary>
        public WPFStampadocumentiCorpoEmail()
        {
        }
        public WPFStampadocumentiCorpoEmail(StampadocumentiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// Hides the base ShowDialog and drops bridator result, so callers cannot tell how the window
        /// closed.
        /// </summary>
        public new void ShowDialog()
        {
            base.ShowDialog();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }
    }
}
