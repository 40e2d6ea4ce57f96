/*
 * Code-behind for the Hydra enable panel: the model-taking constructor loads the XAML, binds the
 * shared RegistratoreCassaVVM, registers the control in model.UCAH and adapts the options to the
 * register type; Esegui runs EseguiAbilitaHydra and Esci calls model.ChiudiPagina.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Libreria;
using RegistratoreCassa.VVModel;
using System.Printing;
using System.Windows.Threading;
using System.Windows.Controls.Primitives;
using System.Net.Sockets;

namespace RegistratoreCassa
{
    public partial class UCRegistratoreCassaAbilitaHydra : UserControl
    {
        RegistratoreCassaVVM model = null;

        public UCRegistratoreCassaAbilitaHydra()
        {
        }

        public UCRegistratoreCassaAbilitaHydra(RegistratoreCassaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            model.UCAH = this;

            // For register type HWSRT the two options are hidden and their model flags forced
            // false, so values left on the shared model earlier do not stay in effect while they
            // cannot be seen.
            if (model.Stampantiruoli.RTTipo == "HWSRT")
            {
                cbxImportoZero.Visibility = Visibility.Hidden;
                cbxStornoAcconto.Visibility = Visibility.Hidden;
                model.swImportoZero = false;
                model.swStornoAcconto = false;
            }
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
            model.EseguiAbilitaHydra();
        }
    }
}
