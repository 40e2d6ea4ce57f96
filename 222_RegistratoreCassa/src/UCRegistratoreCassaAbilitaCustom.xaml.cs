/*
 * Code-behind for the Custom enable panel: the model-taking constructor loads the XAML, binds the
 * shared RegistratoreCassaVVM and registers the control in model.UCAC; Esegui runs
 * EseguiAbilitaCustom and Esci hands closing to model.ChiudiPagina.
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
    public partial class UCRegistratoreCassaAbilitaCustom : UserControl
    {
        RegistratoreCassaVVM model = null;

        /// <summary>
        /// Skips InitializeComponent and leaves model null, so only the other constructor yields a
        /// working panel.
        /// </summary>
        public UCRegistratoreCassaAbilitaCustom()
        {
        }

        public UCRegistratoreCassaAbilitaCustom(RegistratoreCassaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            model.UCAC = this;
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
            model.EseguiAbilitaCustom();
        }
    }
}
