/*
 * Root control of the licensing page. It binds the shared view model as its DataContext and
 * forwards button and text-box events to it. Licence management and the licence-edit flag both
 * need the password dialog to return true first, except that management skips the prompt when the
 * global debug flag is set.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Ink;
using System.Windows.Input;
using AbilitazioneSoftware.VVModel;

namespace AbilitazioneSoftware
{
    public partial class UCAbilitazioneSoftware : UserControl
    {
        AbilitazioneSoftwareVVM model = null;
        public UCAbilitazioneSoftware(AbilitazioneSoftwareVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("AbilitazioneSoftware");
        }

        private void btnAttivaweb_Click(object sender, RoutedEventArgs e)
        {
            // The typed licence text is passed to the model as a string.
            model.AttivazioneWeb(txtLicuso.Text.ToString());
        }

        private void txtLicuso_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // The password prompt runs only while the licence box is disabled. A double click on
            // an enabled box does nothing.
            if (txtLicuso.IsEnabled) return;
            GestioneAnagrafica.WPFInputPassword  wfi = new GestioneAnagrafica.WPFInputPassword("","O");
            wfi.ShowDialog();
            if (wfi.DialogResult != true) return;
            // The flag is set only after a confirmed dialog. A closed or cancelled dialog leaves
            // it unchanged.
            model.swModificaLicenza = true;
        }

        private void txtAnno_LostFocus(object sender, RoutedEventArgs e)
        {
            model.CaricaDatiCliente();
        }

        private void btnGestioneLicenze_Click(object sender, RoutedEventArgs e)
        {
            // In debug mode the password check is bypassed and management opens directly.
            if (Libreria.InfoGlobali.ModalitaDebug == false)
            {
                GestioneAnagrafica.WPFInputPassword wfi = new GestioneAnagrafica.WPFInputPassword("", "O");
                wfi.ShowDialog();
                if (wfi.DialogResult != true) return;
            }

            model.GestioneLicenze();
        }
    }
}
