/*
 * Code-behind for a nomenclature screen bound to the shared IntrastatVVM: the constructor makes
 * the passed model the DataContext, and the buttons call the model's exit and load methods. On
 * load, btnCarica is collapsed unless InfoGlobali.ModalitaDebug is set.
 */
using System.Windows;
using System.Windows.Controls;

using Intrastat.VVModel;
using Libreria;

namespace Intrastat
{
    public partial class UCIntrastatNomenclature : UserControl
    {
        private IntrastatVVM model = null;

        public UCIntrastatNomenclature()
        {
        }

        public UCIntrastatNomenclature(IntrastatVVM model)
        {
            this.InitializeComponent();

            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.model.EsciPageNomenclature();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            if (!InfoGlobali.ModalitaDebug)
                this.btnCarica.Visibility = Visibility.Collapsed;

            // Focus starts on the year field txtEsercizio.
            this.txtEsercizio.Focus();
        }

        private void btnCarica_Click(object sender, RoutedEventArgs e)
        {
            this.model.CaricaNomenclature();
        }
    }
}
