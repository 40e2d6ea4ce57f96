/*
 * Code-behind for a screen bound to the shared IntrastatVVM: the model passed in becomes the
 * DataContext, and each button forwards to one model method. On load, btnCarica stays visible only
 * in debug mode, and focus goes to txtDescrizione.
 */
using System.Windows;
using System.Windows.Controls;

using Intrastat.VVModel;
using Libreria;

namespace Intrastat
{
    public partial class UCIntrastatCpa2008 : UserControl
    {
        private IntrastatVVM model = null;

        public UCIntrastatCpa2008()
        {
        }

        public UCIntrastatCpa2008(IntrastatVVM model)
        {
            this.InitializeComponent();

            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Leaves through EsciPageNomenclature, the same exit call the nomenclature screen
            // makes.
            this.model.EsciPageNomenclature();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            if (!InfoGlobali.ModalitaDebug)
                this.btnCarica.Visibility = Visibility.Collapsed;

            this.txtDescrizione.Focus();
        }

        private void btnCarica_Click(object sender, RoutedEventArgs e)
        {
            this.model.CaricaCPA2008();
        }
    }
}
