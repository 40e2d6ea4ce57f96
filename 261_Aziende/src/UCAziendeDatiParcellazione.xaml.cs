/*
 * A section bound to the shared AziendeVVM; its only code-behind work is reporting its height to
 * the model on load.
 */
using System.Windows;
using System.Windows.Controls;
using Aziende.Model;
using Aziende.VVModel;
using Controlli;
using Libreria;

namespace Aziende
{
    public partial class UCAziendeDatiParcellazione : UserControl
    {
        AziendeVVM model = null;

        #region Costruttori e load

        public UCAziendeDatiParcellazione()
        { }

        /// <summary>
        /// Setting DataContext to the shared instance gives the bindings and Loaded the same model
        /// that the other sections update.
        /// </summary>
        public UCAziendeDatiParcellazione(AziendeVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = Height;
        }

        #endregion
    }
}
