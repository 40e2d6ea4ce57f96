using Controlli;
using DatiProcedura.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Threading;

namespace DatiProcedura
{
    public partial class UCDatiProcedura : UserControl
    {
        VVModel.DatiProceduraVVM model = null;
        /// <summary>
        /// The control shares the page's model instead of building bridator own, so edits in the text
        /// boxes reach the same ItemCorrente that Aggiorna saves.
        /// </summary>
        public UCDatiProcedura(VVModel.DatiProceduraVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("DatiProcedura");
        }

        /// <summary>
        /// Saving and all checks run in the model; the control only forwards the click.
        /// </summary>
        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiorna();
        }
    }
}
