/*
 * Code-behind for the movements panel of a raccordo: a type combo and a new-movement button, each
 * forwarding straight to the shared AcquisizioneFrontOfficeVVM.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Xps;
using Controlli;
using LibreriaMagazzino;
using Microsoft.Win32;
using Libreria;
using AcquisizioneFrontOffice.Model;
using AcquisizioneFrontOffice.VVModel;

namespace AcquisizioneFrontOffice
{
    public partial class UCAcquisizioneFrontOfficeRaccordoMovimenti : UserControl
    {
        private AcquisizioneFrontOfficeVVM model = null;

        /// <summary>
        /// Registers this control on the shared model, which also becomes bridator binding source.
        /// </summary>
        public UCAcquisizioneFrontOfficeRaccordoMovimenti(AcquisizioneFrontOfficeVVM model)
        {
            InitializeComponent();

            this.model = model;

            DataContext = model;

            model.UCAFORRM = this;
        }

        #region Eventi

        private void cmbTipo_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // SelectionChanged also fires when the selection changes through binding or code, so
            // the model re-selects on every change, not only on user picks.
            model.SelezionaRaccordoMovimenti();
        }

        #endregion

        #region Pulsanti

        private void btnNuovoMovimento_Click(object sender, RoutedEventArgs e)
        {
            model.NuovoMovimento();
        }

        #endregion
    }
}
