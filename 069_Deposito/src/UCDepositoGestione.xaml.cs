/*
 * Edit screen for one storage location, bound to the DepositoVVM that pushed it onto the
 * navigation stack. Leaving goes back through EsciPageGestione, which reloads the list. A merge
 * runs Accorpa and then leaves the page in the same way.
 */
using Deposito.Model;
using Deposito.VVModel;
using Libreria.GestioneTabelle;
using System.Windows;
using System.Windows.Controls;

namespace Deposito
{
    #region UCGestione
    /// <summary>
    /// Interaction logic for UCDepositoGestione.xaml
    /// </summary>
    public partial class UCDepositoGestione : UserControl
    {
        private DepositoVVM model = null;

        public UCDepositoGestione() { }

        public UCDepositoGestione(DepositoVVM model)
        {
            InitializeComponent();

            this.model = model;

            DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Puts the cursor on the code field as soon as the control is shown.
            txtCodice.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void btnAccorpa_Click(object sender, RoutedEventArgs e)
        {
            model.Accorpa();
            // Called whether the merge was confirmed, cancelled or had nothing selected, so the
            // page is always left and the list reloaded.
            model.EsciPageGestione();
        }
    }
    #endregion
}
