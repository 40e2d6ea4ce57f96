using System.Windows;
using System.Windows.Controls;
using Conai.VVModel;
using Libreria;

namespace Conai
{
    public partial class UCConai : UserControl
    {
        private ConaiVVM model = null;
        public UCConai()
        {
        }
        /// <summary>
        /// Sets the shared model as DataContext so bindings resolve against it.
        /// </summary>
        public UCConai(ConaiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }
        #region EVENTI
        /// <summary>
        /// Rebuilds the button panel each time the control is shown again, since other pages
        /// replace bridator buttons.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.CreaPannello();
            model.Pannello.BottoneAttivo = "Tabelle";
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("Conai");
        }
        #endregion
    }
}
