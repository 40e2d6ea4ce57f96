/*
 * Services form code-behind: it binds to the shared IntrastatVVM and stores itself as model.UCIAS.
 * On focus loss it either copies the selected CPA 2008 code into IntrastatCorrente.CodiceServizio
 * or triggers ctrPartitaIva.
 */
using Controlli;
using System.Windows;
using System.Windows.Controls;
using Intrastat.VVModel;

namespace Intrastat
{
    /// <summary>
    /// Logica di interazione per UCIntrastatAcquistiServizi.xaml
    /// </summary>
    public partial class UCIntrastatAcquistiServizi : UserControl
    {
        private IntrastatVVM model = null;

        public UCIntrastatAcquistiServizi(IntrastatVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            model.UCIAS = this;
        }

        #region Events

        private void cmbCpa2008_LostFocus(object sender, RoutedEventArgs e)
        {
            // With no Cpa2008 selected, the service code is set to null rather than left at its
            // earlier value.
            if (model.Cpa2008 != null)
                model.IntrastatCorrente.CodiceServizio = model.Cpa2008.Codice;
            else
                model.IntrastatCorrente.CodiceServizio = null;
        }

        private void PartitaIva_LostFocus(object sender, RoutedEventArgs e)
        {
            model.ctrPartitaIva();
        }
        #endregion

    }
}
