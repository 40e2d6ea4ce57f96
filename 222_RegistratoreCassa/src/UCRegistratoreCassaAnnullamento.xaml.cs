/*
 * Code-behind for the document cancellation panel: the constructor taking the model loads the
 * XAML, binds the shared RegistratoreCassaVVM and registers the control in model.UCAN; Esegui runs
 * EseguiAnnullamendo and Esci delegates closing to model.ChiudiPagina.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Libreria;
using RegistratoreCassa.VVModel;
using System.Printing;
using System.Windows.Threading;
using System.Windows.Controls.Primitives;

namespace RegistratoreCassa
{
    public partial class UCRegistratoreCassaAnnullamento : UserControl
    {
        RegistratoreCassaVVM model = null;

        /// <summary>
        /// Skips InitializeComponent and keeps model null, so only the model-taking constructor
        /// produces a working panel.
        /// </summary>
        public UCRegistratoreCassaAnnullamento()
        {
        }

        public UCRegistratoreCassaAnnullamento(RegistratoreCassaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            model.UCAN = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.ChiudiPagina();
        }

        private void btnEsegui_Click(object sender, RoutedEventArgs e)
        {
            model.EseguiAnnullamendo();
        }
    }
}
