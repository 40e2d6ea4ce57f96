using RiassuntoAnnuale.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace RiassuntoAnnuale {
    /// <summary>
    /// Logica di interazione per UCRiassuntoAnnualeBudget.xaml
    /// </summary>
    public partial class UCRiassuntoAnnualeBudget : UserControl {

        RiassuntoAnnualeVVM model = null;
        public UCRiassuntoAnnualeBudget( ) {
            InitializeComponent( );
        }
        /// <summary>
        /// Must receive the same view model as the summary so returning can pop bridator stack.
        /// </summary>
        public UCRiassuntoAnnualeBudget(RiassuntoAnnualeVVM model) {
            InitializeComponent( );
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e) {
            // Returns to the summary view through the view model.
            model.EsciPageBudget();
        }
    }
}
