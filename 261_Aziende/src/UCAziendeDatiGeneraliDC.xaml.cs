/*
 * A section bound to the shared AziendeVVM. On load it reports its height, asks the model to run
 * CaricaLCespitiSpecieGruppi, and then focuses txtEsercizio.
 */
using System.Windows;
using System.Windows.Controls;
using Aziende.VVModel;
using Controlli;
using Libreria;

namespace Aziende
{
    public partial class UCAziendeDatiGeneraliDC : UserControl
    {
        AziendeVVM model = null;

        #region Costruttori e load

        public UCAziendeDatiGeneraliDC()
        {
            InitializeComponent();
        }

        public UCAziendeDatiGeneraliDC(AziendeVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = Height;
            // This call runs on every Loaded event, so the model reloads the list each time the
            // section is shown again.
            model.CaricaLCespitiSpecieGruppi();
            txtEsercizio.Focus();
        }

        #endregion
    }
}
