/*
 * Code-behind for the Olivetti enable panel: its model-taking constructor loads the XAML, binds
 * the shared RegistratoreCassaVVM and sets model.UCAO to itself; Esegui forwards to
 * EseguiAbilitaOlivetti and Esci to model.ChiudiPagina.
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
    public partial class UCRegistratoreCassaAbilitaOlivetti : UserControl
    {
        RegistratoreCassaVVM model = null;

        /// <summary>
        /// Leaves the XAML unloaded and model null, so this constructor alone does not give a
        /// usable panel.
        /// </summary>
        public UCRegistratoreCassaAbilitaOlivetti()
        {
        }

        public UCRegistratoreCassaAbilitaOlivetti(RegistratoreCassaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            model.UCAO = this;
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
            model.EseguiAbilitaOlivetti();
        }
    }
}
