/*
 * Code-behind for the file view. It binds to the shared SianVVM, registers itself on it as UCSF,
 * and forwards the create and check buttons to CreaFile and ControlloDati. The exit button closes
 * the "Sian" page.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Libreria;
using LibreriaMagazzino;
using LibreriaMagazzino.Model;
using Sian.VVModel;
using Sian.DataAccess;

namespace Sian
{
    /// <summary>
    /// Logica di interazione per UCSianFile.xaml
    /// </summary>
    public partial class UCSianFile : UserControl
    {
        private SianVVM model = null;

        public UCSianFile()
        {
        }

        public UCSianFile(SianVVM model) : this()
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = this.model;
            // The model keeps this reference, so this control must be built before the model uses
            // UCSF.
            this.model.UCSF = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Gives txtDallaData the keyboard focus when the view appears, so typing starts there.
            this.txtDallaData.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("Sian");
        }

        private void btnCrea_Click(object sender, RoutedEventArgs e)
        {
            this.model.CreaFile();
        }

        private void btnControllo_Click(object sender, RoutedEventArgs e)
        {
            this.model.ControlloDati();
        }
    }
}
