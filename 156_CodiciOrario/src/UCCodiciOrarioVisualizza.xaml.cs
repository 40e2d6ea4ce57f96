using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using CodiciOrario.DataAccess;
using Libreria;
using CodiciOrario.VVModel;
using CodiciOrario.Model;
using Controlli;

namespace CodiciOrario
{
    public partial class UCCodiciOrarioVisualizza : UserControl
    {
        private CodiciOrarioVVM model = null;
        public UCCodiciOrarioVisualizza()
        {
            InitializeComponent();
        }
        public UCCodiciOrarioVisualizza(CodiciOrarioVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        /// <summary>
        /// Loading replaces ListaGPCodiciOrario and builds ListaGPCodiciOrarioView; OrarioFiltro
        /// sets bridator filter on that view, so filtering depends on this having run first.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.CaricaListaGPCodiceOrario();
        }
        /// <summary>
        /// Opens the edit form on the selected code.
        /// </summary>
        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.VediPageUCCodiceOrario();
        }
    }
}
